// Stands in for DevExpress XtraWizard: a plain control that shows one page at a time with Back/Next/Finish/Cancel buttons.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraWizard
{
    public enum WizardStyle { Wizard97, WizardAero }

    public partial class BaseWizardPage : Panel
    {
        public BaseWizardPage() { Dock = DockStyle.Fill; Visible = false; }
        [Browsable(true)] public override string Text { get { return base.Text; } set { base.Text = value; var w = Parent as WizardControl; if (w != null) w.ShowPage(); } }
    }
    public partial class WelcomeWizardPage : BaseWizardPage { }
    public partial class WizardPage : BaseWizardPage { }
    public partial class CompletionWizardPage : BaseWizardPage { }

    public partial class WizardPageCollection : List<BaseWizardPage>
    {
        readonly WizardControl owner;
        public WizardPageCollection(WizardControl owner) { this.owner = owner; }
        public new void AddRange(IEnumerable<BaseWizardPage> pages)
        {
            foreach (var p in pages) { Add(p); if (p.Parent != owner) owner.Controls.Add(p); }
            owner.ShowPage();
        }
    }

    // Header with the page's text, the page, and a row of Back / Next / Finish / Cancel buttons.
    public partial class WizardControl : Control, ISupportInitialize
    {
        readonly Label header = new Label { Dock = DockStyle.Top, Height = 40, Font = new Font(FontFamily.GenericSansSerif, 12f), TextAlign = ContentAlignment.MiddleLeft, Padding = new Padding(8, 0, 0, 0) };
        readonly FlowLayoutPanel buttons = new FlowLayoutPanel { Dock = DockStyle.Bottom, Height = 40, FlowDirection = FlowDirection.RightToLeft, Padding = new Padding(4) };
        readonly Button back = new Button { Text = "< Back" }, next = new Button { Text = "Next >" }, cancel = new Button { Text = "Cancel" };
        int index;

        public WizardControl()
        {
            Pages = new WizardPageCollection(this);
            buttons.Controls.AddRange(new Control[] { cancel, next, back });
            Controls.Add(header);
            Controls.Add(buttons);
            back.Click += (s, e) => Go(-1);
            // Finish and Cancel close the form that holds the control and raise no events. In
            // XtraWizard these buttons raise FinishClick and CancelClick, and closing the form is
            // left to the handlers.
            next.Click += (s, e) => { if (SelectedPage is CompletionWizardPage || index == Pages.Count - 1) Close(); else Go(1); };
            cancel.Click += (s, e) => Close();
        }

        public WizardPageCollection Pages { get; private set; }
        public WizardStyle WizardStyle { get; set; }

        public BaseWizardPage SelectedPage
        {
            get { return index < Pages.Count ? Pages[index] : null; }
            set { var i = Pages.IndexOf(value); if (i >= 0) { index = i; ShowPage(); } }
        }

        public void BeginInit() { }
        public void EndInit() { ShowPage(); }

        void Go(int step)
        {
            var i = index + step;
            if (i < 0 || i >= Pages.Count) return;
            index = i;
            ShowPage();
        }

        void Close() { var f = FindForm(); if (f != null) f.Close(); }

        // Shows the selected page only, in front of the header and button row so that it fills what is left.
        internal void ShowPage()
        {
            var page = SelectedPage;
            foreach (var p in Pages) if (p != page) p.Visible = false;
            if (page == null) return;
            page.Visible = true;
            page.BringToFront();
            header.Text = page.Text;
            back.Enabled = index > 0;
            next.Text = page is CompletionWizardPage || index == Pages.Count - 1 ? "Finish" : "Next >";
        }
    }
}
