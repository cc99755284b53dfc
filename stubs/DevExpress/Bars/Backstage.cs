// Stands in for DevExpress XtraBars.Ribbon backstage view and galleries: a plain list of buttons beside the selected tab's content.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraBars.Ribbon
{
    public delegate void BackstageViewItemEventHandler(object sender, BackstageViewItemEventArgs e);

    public partial class BackstageViewItemEventArgs : EventArgs { }

    public partial class BackstageViewItemBase : Component
    {
        bool visible = true, enabled = true;
        string caption = "";
        internal BackstageViewControl Owner;
        internal Control View;
        public string Name { get; set; }
        public string Caption { get { return caption; } set { caption = value ?? ""; Refresh(); } }
        public Image Glyph { get; set; }
        public bool Visible { get { return visible; } set { visible = value; Refresh(); } }
        public bool Enabled { get { return enabled; } set { enabled = value; Refresh(); } }
        DevExpress.Utils.AppearanceObject appearance, appearanceDisabled;
        public DevExpress.Utils.AppearanceObject Appearance { get { return appearance ?? (appearance = new DevExpress.Utils.AppearanceObject()); } }
        public DevExpress.Utils.AppearanceObject AppearanceDisabled { get { return appearanceDisabled ?? (appearanceDisabled = new DevExpress.Utils.AppearanceObject()); } }

        /// <summary>
        /// DevExpress draws its own skinned items, but each item here is a flat WinForms Button.
        /// Glyph, Appearance and AppearanceDisabled are kept but never applied to it, so no image
        /// or custom colours show.
        /// </summary>
        internal virtual Control CreateView()
        {
            var b = new Button { Width = 150, Height = 36, TextAlign = ContentAlignment.MiddleLeft, TextImageRelation = TextImageRelation.ImageBeforeText, FlatStyle = FlatStyle.Flat };
            b.FlatAppearance.BorderSize = 0;
            b.Click += (s, e) => OnClick();
            View = b;
            Refresh();
            return b;
        }
        internal virtual void OnClick() { }
        internal void Refresh()
        {
            if (View == null) return;
            View.Text = caption.Replace("&", "&&");
            View.Visible = visible;
            View.Enabled = enabled;
            if (Owner != null) Owner.ShowSelected();
        }
    }

    public partial class BackstageViewButtonItem : BackstageViewItemBase
    {
        public event BackstageViewItemEventHandler ItemClick;
        internal override void OnClick() { if (Enabled && ItemClick != null) ItemClick(this, new BackstageViewItemEventArgs()); }
    }

    public partial class BackstageViewTabItem : BackstageViewItemBase
    {
        bool selected;
        Control content;
        public Control ContentControl { get { return content; } set { content = value; if (Owner != null) Owner.ShowSelected(); } }
        public bool Selected
        {
            get { return selected; }
            set { selected = value; if (value && Owner != null) Owner.SelectedTab = this; }
        }
        internal override void OnClick() { Selected = true; }
    }

    public partial class BackstageViewItemSeparator : BackstageViewItemBase
    {
        internal override Control CreateView() { View = new Label { Width = 150, Height = 2, BorderStyle = BorderStyle.Fixed3D, Margin = new Padding(3, 6, 3, 6) }; Refresh(); return View; }
    }

    public partial class BackstageViewClientControl : Panel { }

    public partial class BackstageViewItemCollection : List<BackstageViewItemBase>
    {
        readonly BackstageViewControl owner;
        public BackstageViewItemCollection(BackstageViewControl owner) { this.owner = owner; }
        public new void Add(BackstageViewItemBase item)
        {
            base.Add(item);
            item.Owner = owner;
            owner.menu.Controls.Add(item.View ?? item.CreateView());
            var tab = item as BackstageViewTabItem;
            if (tab != null && tab.Selected) owner.SelectedTab = tab;
        }
    }

    // Buttons down the left; the selected tab's content control fills the rest.
    public partial class BackstageViewControl : Control
    {
        internal readonly FlowLayoutPanel menu = new FlowLayoutPanel { Dock = DockStyle.Left, Width = 160, FlowDirection = FlowDirection.TopDown, WrapContents = false, BackColor = SystemColors.ControlDark };
        BackstageViewTabItem selectedTab;

        public BackstageViewControl()
        {
            Items = new BackstageViewItemCollection(this);
            Controls.Add(menu);
        }

        public BackstageViewItemCollection Items { get; private set; }
        /// <summary>
        /// Stored only; nothing in this stub reads ColorScheme, unlike DevExpress, which colours
        /// the view with it.
        /// </summary>
        public RibbonControlColorScheme ColorScheme { get; set; }

        public BackstageViewTabItem SelectedTab
        {
            get { return selectedTab; }
            set
            {
                selectedTab = value;
                foreach (var i in Items) { var t = i as BackstageViewTabItem; if (t != null && t != value) t.Selected = false; }
                if (value != null && !value.Selected) value.Selected = true;
                ShowSelected();
            }
        }

        public int SelectedTabIndex
        {
            get { return selectedTab == null ? -1 : Items.IndexOf(selectedTab); }
            set { SelectedTab = value >= 0 && value < Items.Count ? Items[value] as BackstageViewTabItem : null; }
        }

        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); ShowSelected(); }

        internal void ShowSelected()
        {
            foreach (var i in Items)
            {
                var t = i as BackstageViewTabItem;
                if (t == null || t.ContentControl == null) continue;
                var show = t == selectedTab && t.Visible;
                if (show) { t.ContentControl.Dock = DockStyle.Fill; t.ContentControl.BringToFront(); }
                t.ContentControl.Visible = show;
                if (t.View != null) t.View.BackColor = show ? SystemColors.Highlight : SystemColors.Control;
            }
        }
    }

    public partial class GalleryItem
    {
        public string Caption { get; set; }
        public string Hint { get; set; }
        public Image Image { get; set; }
        public Image HoverImage { get; set; }
        public object Tag { get; set; }
        public bool Checked { get; set; }
    }


    public partial class GalleryItemGroup
    {
        public string Caption { get; set; }
        public bool Visible { get; set; } = true;
        public List<GalleryItem> Items { get; } = new List<GalleryItem>();
    }


    public partial class RibbonGalleryBarItemGallery
    {
        public List<GalleryItemGroup> Groups { get; } = new List<GalleryItemGroup>();
        public bool AllowHoverImages { get; set; }
        public int ColumnCount { get; set; }
        public int RowCount { get; set; }
        public bool FixedHoverImageSize { get; set; }
        public Size ImageSize { get; set; }
        public DevExpress.XtraBars.Ribbon.Gallery.ItemCheckMode ItemCheckMode { get; set; }
        public DevExpress.Utils.Locations ItemImageLocation { get; set; }
    }

    // A gallery on the ribbon: a drop-down listing the visible groups' items; choosing one checks it.
    public partial class RibbonGalleryBarItem : BarItem
    {
        public RibbonGalleryBarItemGallery Gallery { get; } = new RibbonGalleryBarItemGallery();
        /// <summary>
        /// The DevExpress gallery lays its items out in the ribbon itself. Here it is a drop-down
        /// menu, and ColumnCount, RowCount, ImageSize, the hover images and ItemImageLocation are
        /// stored but ignored.
        /// </summary>
        internal override ToolStripItem CreateView(BarItemLink link, bool large)
        {
            var v = new ToolStripDropDownButton { Text = Caption, Image = Glyph, ImageScaling = ToolStripItemImageScaling.None, TextImageRelation = TextImageRelation.ImageAboveText };
            // Menu items are built once, when the view is created, so groups or items added later
            // do not appear. Opening the menu only refreshes the check marks.
            foreach (var g in Gallery.Groups)
            {
                if (!g.Visible) continue;
                foreach (var gi in g.Items)
                {
                    var mi = new ToolStripMenuItem(gi.Caption, gi.Image) { Checked = gi.Checked, ToolTipText = gi.Hint };
                    var item = gi;
                    mi.Click += (s, e) =>
                    {
                        if (Gallery.ItemCheckMode == DevExpress.XtraBars.Ribbon.Gallery.ItemCheckMode.SingleRadio)
                            foreach (var gg in Gallery.Groups) foreach (var x in gg.Items) x.Checked = false;
                        item.Checked = true;
                        OnClick(link);
                    };
                    v.DropDownItems.Add(mi);
                }
            }
            v.DropDownOpening += (s, e) => { int k = 0; foreach (var g in Gallery.Groups) if (g.Visible) foreach (var gi in g.Items) ((ToolStripMenuItem)v.DropDownItems[k++]).Checked = gi.Checked; };
            return v;
        }
    }
}

namespace DevExpress.XtraBars.Ribbon.Gallery
{
    public enum ItemCheckMode { None, SingleRadio }
}
