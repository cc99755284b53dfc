// Stand-in for DevExpress XtraEditors: forms, buttons, labels, panels and the value editors, each over
// its nearest Windows Forms control. EditValue and Text are kept in step and EditValueChanged is raised;
// appearance and look-and-feel settings are stored and otherwise ignored.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    public enum ImageLocation { Default, TopCenter, TopLeft, TopRight, MiddleCenter, MiddleLeft, MiddleRight, BottomCenter, BottomLeft, BottomRight }
    public enum LabelAutoSizeMode { Default, None, Horizontal, Vertical }

    public partial class XtraForm : Form
    {
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }

    public partial class XtraUserControl : UserControl
    {
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }

    public static partial class XtraMessageBox
    {
        public static DialogResult Show(string text) => MessageBox.Show(text);
        public static DialogResult Show(string text, string caption) => MessageBox.Show(text, caption);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons) => MessageBox.Show(text, caption, buttons);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => MessageBox.Show(text, caption, buttons, icon);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton) => MessageBox.Show(text, caption, buttons, icon, defaultButton);
        public static DialogResult Show(IWin32Window owner, string text) => MessageBox.Show(owner, text);
        public static DialogResult Show(IWin32Window owner, string text, string caption) => MessageBox.Show(owner, text, caption);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons) => MessageBox.Show(owner, text, caption, buttons);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => MessageBox.Show(owner, text, caption, buttons, icon);
    }

    public partial class SimpleButton : Button
    {
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public ImageLocation ImageLocation { get; set; }
        public object StyleController { get; set; }
        public bool AllowFocus { get => TabStop; set => TabStop = value; }
        public BorderStyles ButtonStyle { get; set; }
    }

    public partial class LabelControl : Label
    {
        public LabelControl() { AutoSize = true; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public object StyleController { get; set; }
        public bool AllowHtmlString { get; set; }
        public bool LineVisible { get; set; }
        public LabelAutoSizeMode AutoSizeMode
        {
            get => autoSizeMode;
            set { autoSizeMode = value; AutoSize = value == LabelAutoSizeMode.Default || value == LabelAutoSizeMode.Horizontal; }
        }
        LabelAutoSizeMode autoSizeMode;
        public new BorderStyles BorderStyle { get; set; }
        public ImageAlignToText ImageAlignToText { get; set; }
        public ImageLocation ImageLocation { get; set; }
    }
    public enum ImageAlignToText { None, LeftTop, LeftCenter, LeftBottom, RightTop, RightCenter, RightBottom, TopLeft, TopCenter, TopRight, BottomLeft, BottomCenter, BottomRight }

    public partial class PanelControl : Panel, ISupportInitialize
    {
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public new BorderStyles BorderStyle { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public partial class GroupControl : GroupBox, ISupportInitialize
    {
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceCaption { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public bool ShowCaption { get; set; } = true;
        public Locations CaptionLocation { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public partial class ProgressBarControl : ProgressBar
    {
        public RepositoryItemProgressBar Properties { get; } = new RepositoryItemProgressBar();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public int Position
        {
            get => Value;
            set
            {
                Minimum = 0; Maximum = Math.Max(Properties.Maximum, Properties.Minimum);
                Minimum = Properties.Minimum;
                Value = Math.Max(Minimum, Math.Min(Maximum, value));
            }
        }
        public object EditValue { get => Position; set => Position = Convert.ToInt32(value); }
        public new void PerformStep() => Position = Position + Properties.Step;
        public new void Increment(int step) => Position = Position + step;
    }

    // Single-line text editor over TextBox: EditValue holds the typed value, Text shows it.
    public partial class TextEdit : TextBox
    {
        object editValue;
        bool setting;
        RepositoryItem properties;

        public TextEdit() { properties = CreateProperties(); properties.Changed += ApplyProperties; }
        protected virtual RepositoryItem CreateProperties() => new RepositoryItemTextEdit();
        public RepositoryItemTextEdit Properties => (RepositoryItemTextEdit)properties;
        protected RepositoryItem PropertiesBase => properties;

        public AppearanceObject Appearance => properties.Appearance;
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public object StyleController { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public bool EnterMoveNextControl { get; set; }

        public event EventHandler EditValueChanged;
        public event CancelEventHandler EditValueChanging;

        public object EditValue
        {
            get => editValue;
            set
            {
                editValue = Normalize(value);
                setting = true;
                try { Text = FormatValue(editValue); } finally { setting = false; }
                OnEditValueChanged(EventArgs.Empty);
            }
        }
        public object OldEditValue { get; private set; }

        protected virtual object Normalize(object value) => value;
        protected virtual string FormatValue(object value)
        {
            string fs = properties.DisplayFormat.FormatString;
            if (value is IFormattable f && !string.IsNullOrEmpty(fs)) return f.ToString(fs, CultureInfo.CurrentCulture);
            return Convert.ToString(value, CultureInfo.CurrentCulture);
        }
        protected virtual object ParseText(string text) => text;

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            if (setting) return;
            OldEditValue = editValue;
            editValue = ParseText(Text);
            OnEditValueChanged(EventArgs.Empty);
        }
        protected virtual void OnEditValueChanged(EventArgs e) => EditValueChanged?.Invoke(this, e);

        protected override void OnCreateControl() { base.OnCreateControl(); ApplyProperties(); }
        protected virtual void ApplyProperties()
        {
            ReadOnly = properties.ReadOnly;
            if (properties is RepositoryItemTextEdit t)
            {
                if (t.PasswordChar != '\0') PasswordChar = t.PasswordChar;
                UseSystemPasswordChar = t.UseSystemPasswordChar;
                if (t.MaxLength > 0) MaxLength = t.MaxLength;
                CharacterCasing = t.CharacterCasing;
            }
        }
    }

    public partial class ButtonEdit : TextEdit
    {
        protected override RepositoryItem CreateProperties() => new RepositoryItemButtonEdit();
        public new RepositoryItemButtonEdit Properties => (RepositoryItemButtonEdit)PropertiesBase;
        public event ButtonPressedEventHandler ButtonClick;
        public event ButtonPressedEventHandler ButtonPressed;

        protected override void ApplyProperties()
        {
            base.ApplyProperties();
            if (Properties.TextEditStyle != TextEditStyles.Standard) ReadOnly = true;
            foreach (Control c in Controls.OfType<Button>().ToList()) Controls.Remove(c);
            foreach (EditorButton b in Properties.Buttons)
            {
                if (!b.Visible) continue;
                var btn = new Button { Dock = DockStyle.Right, Width = 20, Text = ButtonText(b), Enabled = b.Enabled, TabStop = false, Padding = Padding.Empty, Font = new Font(FontFamily.GenericSansSerif, 6.5f), Cursor = Cursors.Default };
                EditorButton eb = b;
                btn.Click += (s, e) => PerformClick(eb);
                btn.Paint += (s, e) => TextRenderer.DrawText(e.Graphics, btn.Text, btn.Font, btn.ClientRectangle, btn.Enabled ? ForeColor : SystemColors.GrayText, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
                Controls.Add(btn);
            }
        }
        static string ButtonText(EditorButton b)
        {
            if (!string.IsNullOrEmpty(b.Caption)) return b.Caption;
            switch (b.Kind) { case ButtonPredefines.Combo: case ButtonPredefines.DropDown: return "v"; case ButtonPredefines.Plus: return "+"; case ButtonPredefines.Minus: return "-"; case ButtonPredefines.Close: case ButtonPredefines.Delete: case ButtonPredefines.Clear: return "x"; default: return "..."; }
        }
        public void PerformClick(EditorButton button)
        {
            if (ReadOnly && Properties.ReadOnly) return;
            OnButtonPressed(button);
        }
        protected virtual void OnButtonPressed(EditorButton button)
        {
            var e = new ButtonPressedEventArgs(button);
            ButtonPressed?.Invoke(this, e);
            ButtonClick?.Invoke(this, e);
        }
    }

    public partial class MemoEdit : TextEdit
    {
        public MemoEdit() { Multiline = true; AcceptsReturn = true; ScrollBars = ScrollBars.Vertical; WordWrap = true; }
        protected override RepositoryItem CreateProperties() => new RepositoryItemMemoEdit();
        public new RepositoryItemMemoEdit Properties => (RepositoryItemMemoEdit)PropertiesBase;
        protected override void ApplyProperties() { base.ApplyProperties(); WordWrap = Properties.WordWrap; ScrollBars = Properties.ScrollBars; }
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
            string fs = Properties.DisplayFormat.FormatString;
            if (string.IsNullOrEmpty(fs)) fs = Properties.Mask.EditMask;
            return d.ToString(string.IsNullOrEmpty(fs) ? "d" : fs, CultureInfo.CurrentCulture);
        }
        protected override object ParseText(string text)
        {
            if (string.IsNullOrWhiteSpace(text)) return null;
            string fs = Properties.DisplayFormat.FormatString;
            if (!string.IsNullOrEmpty(fs) && DateTime.TryParseExact(text, fs, CultureInfo.CurrentCulture, DateTimeStyles.None, out var x)) return x;
            return DateTime.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.None, out var d) ? (object)d : EditValue;
        }
        protected override void OnButtonPressed(EditorButton button)
        {
            base.OnButtonPressed(button);
            if (button.Kind != ButtonPredefines.Combo && button.Kind != ButtonPredefines.DropDown) return;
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
            if (ReadOnly) return;
            if (e.KeyCode == Keys.Up) { Value = Clamp(Value + Properties.Increment); e.Handled = true; }
            if (e.KeyCode == Keys.Down) { Value = Clamp(Value - Properties.Increment); e.Handled = true; }
        }
    }

    public partial class CalcEdit : ButtonEdit
    {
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
        RepositoryItemComboBox properties;
        bool setting;
        public ComboBoxEdit() { properties = CreateProperties(); }
        protected virtual RepositoryItemComboBox CreateProperties() => new RepositoryItemComboBox();
        public RepositoryItemComboBox Properties => properties;
        public AppearanceObject Appearance => properties.Appearance;
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public object StyleController { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public event EventHandler EditValueChanged;
        public event ButtonPressedEventHandler ButtonClick;
        public event ButtonPressedEventHandler ButtonPressed;

        protected virtual object[] ListItems() => properties.Items.Cast<object>().ToArray();
        protected void SyncItems()
        {
            object[] items = ListItems();
            if (Items.Count == items.Length && items.Select((x, i) => Equals(Items[i], x)).All(b => b)) return;
            string text = Text;
            setting = true;
            try { Items.Clear(); Items.AddRange(items); if (DropDownStyle != ComboBoxStyle.DropDownList) base.Text = text; }
            finally { setting = false; }
        }
        protected override void OnCreateControl()
        {
            base.OnCreateControl();
            if (properties is RepositoryItemButtonEdit b && b.TextEditStyle != TextEditStyles.Standard) DropDownStyle = ComboBoxStyle.DropDownList;
            SyncItems();
        }
        // Opening the list is a press of the editor's drop-down button: handlers may fill the items first.
        protected override void OnDropDown(EventArgs e)
        {
            RaiseButton(properties.Buttons.FirstOrDefault(b => b.Kind == ButtonPredefines.Combo || b.Kind == ButtonPredefines.DropDown) ?? new EditorButton(ButtonPredefines.Combo));
            SyncItems();
            base.OnDropDown(e);
        }
        public override string Text { get => base.Text; set { SyncItems(); base.Text = value; } }
        public override int SelectedIndex { get => base.SelectedIndex; set { SyncItems(); base.SelectedIndex = value; } }

        public virtual object EditValue
        {
            get => SelectedItem ?? (DropDownStyle == ComboBoxStyle.DropDownList && Text == "" ? null : Text);
            set
            {
                SyncItems();
                int i = value == null ? -1 : Items.IndexOf(value);
                if (i < 0 && value != null) i = Items.Cast<object>().ToList().FindIndex(x => Convert.ToString(x) == Convert.ToString(value));
                if (i >= 0) SelectedIndex = i;
                else { SelectedIndex = -1; Text = Convert.ToString(value); }
            }
        }
        protected override void OnSelectedIndexChanged(EventArgs e) { base.OnSelectedIndexChanged(e); if (!setting) EditValueChanged?.Invoke(this, EventArgs.Empty); }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); if (!setting && SelectedIndex < 0) EditValueChanged?.Invoke(this, EventArgs.Empty); }
        internal void RaiseButton(EditorButton b) { var e = new ButtonPressedEventArgs(b); ButtonPressed?.Invoke(this, e); ButtonClick?.Invoke(this, e); }
    }

    public partial class ImageComboBoxEdit : ComboBoxEdit
    {
        protected override RepositoryItemComboBox CreateProperties() => new RepositoryItemImageComboBox();
        public new RepositoryItemImageComboBox Properties => (RepositoryItemImageComboBox)base.Properties;
        protected override object[] ListItems() => Properties.Items.ToArray();
        public override object EditValue
        {
            get => (SelectedItem as ImageComboBoxItem)?.Value;
            set { SyncItems(); SelectedIndex = Properties.Items.ToList().FindIndex(x => Equals(x.Value, value)); }
        }
    }

    // Link editor over LinkLabel: a click raises OpenLink with the shown text.
    public partial class HyperLinkEdit : LinkLabel
    {
        public HyperLinkEdit() { AutoSize = false; }
        public RepositoryItemHyperLinkEdit Properties { get; } = new RepositoryItemHyperLinkEdit();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public object StyleController { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public event OpenLinkEventHandler OpenLink;
        public event EventHandler EditValueChanged;
        public object EditValue { get => Text; set { Text = Convert.ToString(value); EditValueChanged?.Invoke(this, EventArgs.Empty); } }
        protected override void OnLinkClicked(LinkLabelLinkClickedEventArgs e)
        {
            base.OnLinkClicked(e);
            if (Enabled) OpenLink?.Invoke(this, new OpenLinkEventArgs(EditValue));
        }
    }

    public partial class CheckEdit : CheckBox
    {
        RepositoryItemCheckEdit properties = new RepositoryItemCheckEdit();
        public RepositoryItemCheckEdit Properties => properties;
        public AppearanceObject Appearance => properties.Appearance;
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public object StyleController { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public event EventHandler EditValueChanged;
        public object EditValue
        {
            get => Checked ? properties.ValueChecked : properties.ValueUnchecked;
            set => Checked = value != null && (Equals(value, properties.ValueChecked) || (value is bool b && b));
        }
        protected override void OnCreateControl()
        {
            base.OnCreateControl();
            if (!string.IsNullOrEmpty(properties.Caption) && string.IsNullOrEmpty(Text)) Text = properties.Caption;
            AutoCheck = !properties.ReadOnly;
        }
        protected override void OnCheckedChanged(EventArgs e) { base.OnCheckedChanged(e); EditValueChanged?.Invoke(this, EventArgs.Empty); }
    }
}

namespace DevExpress.XtraEditors.Repository
{
    public partial class RepositoryItem
    {
        internal event Action Changed;
        protected void OnChanged() => Changed?.Invoke();
    }
}
