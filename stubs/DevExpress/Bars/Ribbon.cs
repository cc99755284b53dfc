// Stands in for DevExpress XtraBars.Ribbon (RibbonForm, RibbonControl, pages, groups, status bar): a plain tab strip of ToolStrips.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraBars.Ribbon
{
    [Flags] public enum RibbonItemStyles { Default = 0, Large = 1, SmallWithText = 2, SmallWithoutText = 4 }
    public enum RibbonControlStyle { Default, Office2010 }
    public enum RibbonControlColorScheme { Default }
    public enum RibbonQuickAccessToolbarLocation { Default, Above }

    public partial class RibbonForm : DevExpress.XtraEditors.XtraForm
    {
        public RibbonControl Ribbon { get; set; }
        public RibbonStatusBar StatusBar { get; set; }
        public bool AllowMdiBar { get; set; }
    }

    public partial class RibbonPageGroup : Component
    {
        public RibbonPageGroup() { ItemLinks = new BarItemLinkCollection(); }
        public BarItemLinkCollection ItemLinks { get; private set; }
        public string Text { get; set; }
        public string Name { get; set; }
        public bool Visible { get; set; } = true;
        public bool AllowTextClipping { get; set; }
    }


    public partial class RibbonPage : Component
    {
        public List<RibbonPageGroup> Groups { get; } = new List<RibbonPageGroup>();
        public string Text { get; set; }
        public string Name { get; set; }
        public bool Visible { get; set; } = true;
    }

    public partial class RibbonPageCategory : Component
    {
        public List<RibbonPage> Pages { get; } = new List<RibbonPage>();
        public string Name { get; set; }
        public bool Visible { get; set; } = true;
    }



    public partial class RibbonQuickAccessToolbar
    {
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
    }

    public partial class RibbonExpandCollapseItem : BarButtonItem { }

    // The ribbon: a quick-access strip (application button that shows the drop-down control, toolbar links),
    // then one tab per visible page, each a ToolStrip of the page's groups (separated) with large buttons.
    public partial class RibbonControl : Control, ISupportInitialize
    {
        readonly TabControl tabs = new TabControl { Dock = DockStyle.Fill };
        readonly ToolStrip quick = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden, Visible = false };
        bool built;
        RibbonPage selected;
        Control appMenu;

        public RibbonControl()
        {
            Dock = DockStyle.Top;
            Height = 120;
            Controls.Add(tabs);
            Controls.Add(quick);
            tabs.SelectedIndexChanged += (s, e) => { if (tabs.SelectedTab != null) selected = (RibbonPage)tabs.SelectedTab.Tag; };
        }

        public List<RibbonPage> Pages { get; } = new List<RibbonPage>();
        public List<RibbonPageCategory> PageCategories { get; } = new List<RibbonPageCategory>();
        public List<BarItem> Items { get; } = new List<BarItem>();
        public RibbonExpandCollapseItem ExpandCollapseItem { get; } = new RibbonExpandCollapseItem();
        public RibbonQuickAccessToolbar Toolbar { get; } = new RibbonQuickAccessToolbar();
        public List<DevExpress.XtraEditors.Repository.RepositoryItem> RepositoryItems { get; } = new List<DevExpress.XtraEditors.Repository.RepositoryItem>();
        public RibbonStatusBar StatusBar { get; set; }
        public string ApplicationButtonText { get; set; }
        public Image ApplicationIcon { get; set; }
        public int MaxItemId { get; set; }
        /// <summary>
        /// RibbonStyle and ToolbarLocation are only stored: the look and the place of the
        /// quick-access strip never change here, whereas the real ribbon repaints in the chosen
        /// style and moves its toolbar.
        /// </summary>
        public RibbonControlStyle RibbonStyle { get; set; }
        public RibbonQuickAccessToolbarLocation ToolbarLocation { get; set; }
        public object Controller { get; set; }

        // The control the application button drops down: hidden until the button is pressed.
        public Control ApplicationButtonDropDownControl
        {
            get { return appMenu; }
            set { appMenu = value; if (value != null) value.Visible = false; }
        }

        public RibbonPage SelectedPage
        {
            get { return selected; }
            set
            {
                selected = value;
                foreach (TabPage t in tabs.TabPages) if (t.Tag == value) tabs.SelectedTab = t;
            }
        }

        public void BeginInit() { }
        public void EndInit() { Build(); }

        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); if (!built) Build(); }

        /// <summary>
        /// Pages, groups and links are read only when this runs, at EndInit or on first handle
        /// creation, so ones added later appear only after another EndInit; the real ribbon shows
        /// such changes at once.
        /// </summary>
        void Build()
        {
            built = true;
            var keep = selected;
            quick.Items.Clear();
            if (appMenu != null)
            {
                var file = new ToolStripButton(string.IsNullOrEmpty(ApplicationButtonText) ? "File" : ApplicationButtonText) { CheckOnClick = true };
                file.CheckedChanged += (s, e) => { appMenu.Dock = DockStyle.Fill; appMenu.Visible = file.Checked; if (file.Checked) appMenu.BringToFront(); };
                quick.Items.Add(file);
            }
            foreach (var l in Toolbar.ItemLinks) quick.Items.Add(l.Item.CreateView(l, false));
            quick.Visible = quick.Items.Count > 0;
            tabs.TabPages.Clear();
            var all = new List<RibbonPage>(Pages);
            foreach (var c in PageCategories) if (c.Visible) all.AddRange(c.Pages);
            RibbonPage first = null;
            foreach (var p in all)
            {
                if (!p.Visible) continue;
                if (first == null) first = p;
                var tp = new TabPage(p.Text ?? "") { Tag = p };
                var ts = new ToolStrip { Dock = DockStyle.Fill, GripStyle = ToolStripGripStyle.Hidden, ImageScalingSize = new Size(32, 32) };
                foreach (var g in p.Groups)
                {
                    if (!g.Visible) continue;
                    if (ts.Items.Count > 0) ts.Items.Add(new ToolStripSeparator());
                    foreach (var l in g.ItemLinks)
                        ts.Items.Add(l.Item.CreateView(l, (l.Item.RibbonStyle & (RibbonItemStyles.SmallWithText | RibbonItemStyles.SmallWithoutText)) == 0));
                }
                tp.Controls.Add(ts);
                tabs.TabPages.Add(tp);
            }
            SelectedPage = keep ?? first;
        }
    }

    // The status bar: a StatusStrip showing each linked item's caption.
    public partial class RibbonStatusBar : StatusStrip
    {
        public RibbonStatusBar()
        {
            ItemLinks = new BarItemLinkCollection();
            // Only the collection's Add raises CollectionChanged, so links removed through the
            // inherited List methods stay on the strip until the next Add; the real status bar
            // reflects removals too.
            ItemLinks.CollectionChanged += (s, e) => Rebuild();
        }
        public BarItemLinkCollection ItemLinks { get; private set; }
        public RibbonControl Ribbon { get; set; }

        void Rebuild()
        {
            Items.Clear();
            foreach (var l in ItemLinks)
            {
                var v = l.Item.CreateView(l, false);
                if (v is ToolStripStatusLabel && l.Item.Alignment != BarItemLinkAlignment.Right) ((ToolStripStatusLabel)v).Spring = true;
                v.TextAlign = ContentAlignment.MiddleLeft;
                Items.Add(v);
            }
        }
    }
}
