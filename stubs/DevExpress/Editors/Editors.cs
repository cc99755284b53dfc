// Stand-in for DevExpress XtraEditors: forms, buttons, labels, group boxes and the value editors, each over
// its nearest Windows Forms control. EditValue and Text are kept in step and EditValueChanged is raised;
// appearance settings are stored and otherwise ignored.
using System;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    public enum ImageLocation { Default, TopCenter, MiddleCenter, MiddleLeft }
    public enum LabelAutoSizeMode { Default, None, Horizontal, Vertical }

    public partial class XtraForm : Form { }

    public partial class XtraUserControl : UserControl { }

    public static partial class XtraMessageBox
    {
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => MessageBox.Show(text, caption, buttons, icon);
    }

    public partial class SimpleButton : Button
    {
        ImageLocation imageLocation;
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public object StyleController { get; set; }
        // Where the image sits against the caption.
        public ImageLocation ImageLocation
        {
            get => imageLocation;
            set
            {
                imageLocation = value;
                TextImageRelation = value == ImageLocation.TopCenter ? TextImageRelation.ImageAboveText : value == ImageLocation.MiddleLeft ? TextImageRelation.ImageBeforeText : TextImageRelation.Overlay;
            }
        }
    }

    public partial class LabelControl : Label
    {
        LabelAutoSizeMode autoSizeMode;
        public LabelControl() { AutoSize = true; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        /// <summary>
        /// Stored only: this stub shows formatting tags as plain text, whereas DevExpress renders
        /// them as formatting when this is true.
        /// </summary>
        public bool AllowHtmlString { get; set; }
        /// <summary>
        /// Stored only: DevExpress draws a horizontal line beside the label text when this is set,
        /// and this stub draws none.
        /// </summary>
        public bool LineVisible { get; set; }
        public LabelAutoSizeMode AutoSizeMode
        {
            get => autoSizeMode;
            set { autoSizeMode = value; AutoSize = value == LabelAutoSizeMode.Default || value == LabelAutoSizeMode.Horizontal; }
        }
    }

    public partial class GroupControl : GroupBox, System.ComponentModel.ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
    }

    public partial class ProgressBarControl : ProgressBar
    {
        public RepositoryItemProgressBar Properties { get; } = new RepositoryItemProgressBar();
        public int Position
        {
            get => Value;
            set { Maximum = Math.Max(0, Properties.Maximum); Value = Math.Max(Minimum, Math.Min(Maximum, value)); }
        }
    }

    // Single-line text editor over TextBox: EditValue holds the value, Text shows it.
    public partial class TextEdit : TextBox
    {
        object editValue;
        bool setting;
        readonly RepositoryItem properties;

        public TextEdit() { properties = CreateProperties(); properties.Changed += ApplyProperties; }
        protected virtual RepositoryItem CreateProperties() => new RepositoryItemTextEdit();
        public RepositoryItemTextEdit Properties => (RepositoryItemTextEdit)properties;
        protected RepositoryItem PropertiesBase => properties;
        public object StyleController { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public event EventHandler EditValueChanged;

        public object EditValue
        {
            get => editValue;
            set
            {
                editValue = Normalize(value);
                setting = true;
                try { Text = FormatValue(editValue); } finally { setting = false; }
                EditValueChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        protected virtual object Normalize(object value) => value;
        protected virtual string FormatValue(object value) => Convert.ToString(value, CultureInfo.CurrentCulture);
        protected virtual object ParseText(string text) => text;

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            if (setting) return;
            editValue = ParseText(Text);
            EditValueChanged?.Invoke(this, EventArgs.Empty);
        }

        protected override void OnCreateControl() { base.OnCreateControl(); ApplyProperties(); }
        protected virtual void ApplyProperties()
        {
            ReadOnly = properties.ReadOnly;
            var t = (RepositoryItemTextEdit)properties;
            if (t.PasswordChar != '\0') PasswordChar = t.PasswordChar;
            if (t.MaxLength > 0) MaxLength = t.MaxLength;
        }
    }

    // Text editor with buttons at its right; a button click raises ButtonClick.
    public partial class ButtonEdit : TextEdit
    {
        protected override RepositoryItem CreateProperties() => new RepositoryItemButtonEdit();
        public new RepositoryItemButtonEdit Properties => (RepositoryItemButtonEdit)PropertiesBase;
        public event ButtonPressedEventHandler ButtonClick;

        protected override void ApplyProperties()
        {
            base.ApplyProperties();
            if (Properties.TextEditStyle != TextEditStyles.Standard) ReadOnly = true;
            foreach (Control c in Controls.OfType<Button>().ToList()) Controls.Remove(c);
            foreach (EditorButton b in Properties.Buttons)
            {
                var btn = new Button { Dock = DockStyle.Right, Width = 20, Text = b.Kind == ButtonPredefines.Combo || b.Kind == ButtonPredefines.DropDown ? "v" : "...", TabStop = false, Padding = Padding.Empty, Font = new Font(FontFamily.GenericSansSerif, 6.5f), Cursor = Cursors.Default };
                EditorButton eb = b;
                btn.Click += (s, e) => OnButtonClick(eb);
                btn.Paint += (s, e) => TextRenderer.DrawText(e.Graphics, btn.Text, btn.Font, btn.ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
                Controls.Add(btn);
            }
        }
        protected virtual void OnButtonClick(EditorButton button) => ButtonClick?.Invoke(this, new ButtonPressedEventArgs(button));
    }

    public partial class MemoEdit : TextEdit
    {
        public MemoEdit() { Multiline = true; AcceptsReturn = true; ScrollBars = ScrollBars.Vertical; }
        protected override RepositoryItem CreateProperties() => new RepositoryItemMemoEdit();
        public new RepositoryItemMemoEdit Properties => (RepositoryItemMemoEdit)PropertiesBase;
    }

    // Date editor: a text box holding a DateTime EditValue; its drop-down button opens a month calendar.
    public partial class DateEdit : ButtonEdit
    {
        protected override RepositoryItem CreateProperties() => new RepositoryItemDateEdit();
        public new RepositoryItemDateEdit Properties => (RepositoryItemDateEdit)PropertiesBase;
        public DateTime DateTime
        {
            get => EditValue is DateTime d ? d : DateTime.MinValue;
            set => EditValue = value;
        }
        protected override object Normalize(object value) => value is string s ? ParseText(s) : value;
        protected override string FormatValue(object value)
        {
            if (!(value is DateTime d)) return Convert.ToString(value, CultureInfo.CurrentCulture);
            string mask = Properties.Mask.EditMask;
            return d.ToString(string.IsNullOrEmpty(mask) ? "d" : mask, CultureInfo.CurrentCulture);
        }
        protected override object ParseText(string text)
        {
            if (string.IsNullOrWhiteSpace(text)) return null;
            return DateTime.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.None, out var d) ? (object)d : EditValue;
        }
        protected override void OnButtonClick(EditorButton button)
        {
            base.OnButtonClick(button);
            if (button.Kind != ButtonPredefines.Combo || ReadOnly) return;
            var cal = new MonthCalendar { MaxSelectionCount = 1 };
            if (EditValue is DateTime d) cal.SetDate(d);
            var drop = new ToolStripDropDown { Padding = Padding.Empty };
            drop.Items.Add(new ToolStripControlHost(cal) { Padding = Padding.Empty });
            cal.DateSelected += (s, e) => { DateTime = e.Start.Date + (EditValue is DateTime o ? o.TimeOfDay : TimeSpan.Zero); drop.Close(); };
            drop.Show(this, new Point(0, Height));
        }
    }

    // Numeric editors: a text box whose EditValue/Value is a decimal; Up/Down keys step a SpinEdit.
    public partial class SpinEdit : ButtonEdit
    {
        public SpinEdit() { EditValue = 0m; }
        protected override RepositoryItem CreateProperties() => new RepositoryItemSpinEdit();
        public new RepositoryItemSpinEdit Properties => (RepositoryItemSpinEdit)PropertiesBase;
        public decimal Value { get => Convert.ToDecimal(EditValue ?? 0m); set => EditValue = value; }
        protected override object Normalize(object value) => value == null || value is DBNull ? 0m : value is string s ? ParseText(s) : Clamp(Convert.ToDecimal(value));
        decimal Clamp(decimal v)
        {
            if (Properties.MaxValue != 0 || Properties.MinValue != 0) v = Math.Max(Properties.MinValue, Math.Min(Properties.MaxValue, v));
            return Properties.IsFloatValue ? v : Math.Round(v);
        }
        protected override object ParseText(string text) => decimal.TryParse(text, NumberStyles.Number, CultureInfo.CurrentCulture, out var d) ? d : 0m;
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (ReadOnly || (e.KeyCode != Keys.Up && e.KeyCode != Keys.Down)) return;
            // Steps by a fixed 1, whereas the DevExpress SpinEdit steps by its
            // Properties.Increment.
            Value = Clamp(Value + (e.KeyCode == Keys.Up ? 1 : -1));
            e.Handled = true;
        }
    }

    public partial class CalcEdit : ButtonEdit
    {
        /// <summary>
        /// There is no calculator pop-up here: a button click only raises ButtonClick, while the
        /// DevExpress CalcEdit opens a drop-down calculator.
        /// </summary>
        public CalcEdit() { EditValue = 0m; }
        protected override RepositoryItem CreateProperties() => new RepositoryItemCalcEdit();
        public new RepositoryItemCalcEdit Properties => (RepositoryItemCalcEdit)PropertiesBase;
        public decimal Value { get => Convert.ToDecimal(EditValue ?? 0m); set => EditValue = value; }
        protected override object Normalize(object value) => value == null || value is DBNull ? 0m : value is string s ? ParseText(s) : Convert.ToDecimal(value);
        protected override object ParseText(string text) => decimal.TryParse(text, NumberStyles.Number, CultureInfo.CurrentCulture, out var d) ? d : 0m;
    }

    // Drop-down list editor over ComboBox; Properties.Items feeds the list.
    public partial class ComboBoxEdit : ComboBox
    {
        readonly RepositoryItemComboBox properties = new RepositoryItemComboBox();
        bool setting;
        public RepositoryItemComboBox Properties => properties;
        public object StyleController { get; set; }
        public event EventHandler EditValueChanged;
        public event ButtonPressedEventHandler ButtonClick;

        void SyncItems()
        {
            object[] items = properties.Items.Cast<object>().ToArray();
            if (Items.Count == items.Length && items.Select((x, i) => Equals(Items[i], x)).All(b => b)) return;
            string text = Text;
            setting = true;
            try { Items.Clear(); Items.AddRange(items); if (DropDownStyle != ComboBoxStyle.DropDownList) base.Text = text; }
            finally { setting = false; }
        }
        protected override void OnCreateControl()
        {
            base.OnCreateControl();
            if (properties.TextEditStyle != TextEditStyles.Standard) DropDownStyle = ComboBoxStyle.DropDownList;
            SyncItems();
        }
        // Opening the list is a press of the editor's drop-down button: handlers may fill the items first.
        protected override void OnDropDown(EventArgs e)
        {
            var button = properties.Buttons.FirstOrDefault(b => b.Kind == ButtonPredefines.Combo) ?? new EditorButton(ButtonPredefines.Combo);
            ButtonClick?.Invoke(this, new ButtonPressedEventArgs(button));
            SyncItems();
            base.OnDropDown(e);
        }
        public override int SelectedIndex { get => base.SelectedIndex; set { SyncItems(); base.SelectedIndex = value; } }
        public override string Text { get => base.Text; set { SyncItems(); base.Text = value; } }

        public object EditValue
        {
            get => SelectedItem ?? (DropDownStyle == ComboBoxStyle.DropDownList && Text == "" ? null : Text);
            set
            {
                SyncItems();
                int i = value == null ? -1 : Items.Cast<object>().ToList().FindIndex(x => Equals(x, value) || Convert.ToString(x) == Convert.ToString(value));
                if (i >= 0) SelectedIndex = i;
                else { SelectedIndex = -1; base.Text = Convert.ToString(value); }
            }
        }
        protected override void OnSelectedIndexChanged(EventArgs e) { base.OnSelectedIndexChanged(e); if (!setting) EditValueChanged?.Invoke(this, EventArgs.Empty); }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); if (!setting && SelectedIndex < 0) EditValueChanged?.Invoke(this, EventArgs.Empty); }
    }

    // Link editor over LinkLabel: a click raises OpenLink with the shown text.
    public partial class HyperLinkEdit : LinkLabel
    {
        public HyperLinkEdit() { AutoSize = false; }
        public RepositoryItemHyperLinkEdit Properties { get; } = new RepositoryItemHyperLinkEdit();
        public object StyleController { get; set; }
        public event OpenLinkEventHandler OpenLink;
        public object EditValue { get => Text; set => Text = Convert.ToString(value); }
        protected override void OnLinkClicked(LinkLabelLinkClickedEventArgs e)
        {
            base.OnLinkClicked(e);
            // Only raises OpenLink; the DevExpress HyperLinkEdit also opens the link target itself
            // unless a handler sets Handled.
            if (Enabled) OpenLink?.Invoke(this, new OpenLinkEventArgs(EditValue));
        }
    }

    // Check box whose EditValue is Properties.ValueChecked or ValueUnchecked.
    public partial class CheckEdit : CheckBox
    {
        public RepositoryItemCheckEdit Properties { get; } = new RepositoryItemCheckEdit();
        public object StyleController { get; set; }
        public event EventHandler EditValueChanged;
        public object EditValue
        {
            get => Checked ? Properties.ValueChecked : Properties.ValueUnchecked;
            set => Checked = value != null && (Equals(value, Properties.ValueChecked) || (value is bool b && b));
        }
        protected override void OnCreateControl()
        {
            base.OnCreateControl();
            if (Properties.Caption.Length > 0 && Text.Length == 0) Text = Properties.Caption;
            AutoCheck = !Properties.ReadOnly;
        }
        protected override void OnCheckedChanged(EventArgs e) { base.OnCheckedChanged(e); EditValueChanged?.Invoke(this, EventArgs.Empty); }
    }
}
