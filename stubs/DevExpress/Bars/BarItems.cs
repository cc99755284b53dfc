// Stands in for DevExpress XtraBars (bar items, links, BarManager): plain WinForms ToolStrip-based stand-in.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraBars
{
    public delegate void ItemClickEventHandler(object sender, ItemClickEventArgs e);

    public partial class ItemClickEventArgs : EventArgs
    {
        public ItemClickEventArgs(BarItem item) { Item = item; }
        public BarItem Item { get; private set; }
    }

    public enum BarItemLinkAlignment { Default, Right }
    public enum BarItemPaintStyle { Standard, CaptionInMenu, CaptionGlyph }
    public enum BarLinkUserDefines { None, PaintStyle }
    public enum BarDockStyle { None, Top }

    public partial class BarItem : Component
    {
        string caption = "";
        Image glyph, largeGlyph;
        DevExpress.Utils.AppearanceObject appearance;
        internal readonly List<ToolStripItem> Views = new List<ToolStripItem>();

        public string Caption { get { return caption; } set { caption = value ?? ""; Refresh(); } }
        public int Id { get; set; }
        public string Name { get; set; }
        public Image Glyph { get { return glyph; } set { glyph = value; Refresh(); } }
        public Image LargeGlyph { get { return largeGlyph; } set { largeGlyph = value; Refresh(); } }
        public BarItemLinkAlignment Alignment { get; set; }
        public StringAlignment TextAlignment { get; set; }
        public BarItemPaintStyle PaintStyle { get; set; }
        public DevExpress.XtraBars.Ribbon.RibbonItemStyles RibbonStyle { get; set; }
        public DevExpress.Utils.AppearanceObject Appearance { get { return appearance ?? (appearance = new DevExpress.Utils.AppearanceObject()); } }

        public event ItemClickEventHandler ItemClick;

        protected internal virtual void OnClick(BarItemLink link)
        {
            if (ItemClick != null) ItemClick(this, new ItemClickEventArgs(this));
        }

        internal void Refresh()
        {
            foreach (var v in Views)
            {
                v.Text = caption.Replace("&", "&&");
                if (v.DisplayStyle != ToolStripItemDisplayStyle.Text) v.Image = Equals(v.Tag, true) ? (largeGlyph ?? glyph) : (glyph ?? largeGlyph);
            }
        }

        // Makes a ToolStrip item that shows this bar item and raises its ItemClick.
        internal virtual ToolStripItem CreateView(BarItemLink link, bool large)
        {
            ToolStripItem v = this is BarStaticItem ? (ToolStripItem)new ToolStripStatusLabel() : new ToolStripButton();
            Setup(v, large);
            v.Click += (s, e) => OnClick(link);
            return v;
        }

        internal void Setup(ToolStripItem v, bool large)
        {
            v.Tag = large;
            v.ImageScaling = large ? ToolStripItemImageScaling.None : ToolStripItemImageScaling.SizeToFit;
            v.TextImageRelation = large ? TextImageRelation.ImageAboveText : TextImageRelation.ImageBeforeText;
            if (PaintStyle == BarItemPaintStyle.CaptionInMenu && !large) v.DisplayStyle = ToolStripItemDisplayStyle.Image;
            if (Alignment == BarItemLinkAlignment.Right) v.Alignment = ToolStripItemAlignment.Right;
            if (appearance != null && appearance.Font != null) v.Font = appearance.Font;
            Views.Add(v);
            Refresh();
        }
    }

    public partial class BarButtonItem : BarItem { }
    public partial class BarStaticItem : BarItem { }

    public partial class BarEditItem : BarItem
    {
        /// <summary>
        /// The editor is only stored here: CreateView still gives this item a plain ToolStripButton
        /// showing its caption, whereas a real BarEditItem hosts an in-place editor in the bar.
        /// </summary>
        public DevExpress.XtraEditors.Repository.RepositoryItem Edit { get; set; }
    }

    // A drop-down of its links.
    public partial class BarSubItem : BarItem
    {
        public BarSubItem() { ItemLinks = new BarItemLinkCollection(); LinksPersistInfo = new LinksInfo(ItemLinks); }
        public BarItemLinkCollection ItemLinks { get; private set; }
        public LinksInfo LinksPersistInfo { get; private set; }
        /// <summary>
        /// The drop-down items are built once, when the view is made, so links added to ItemLinks
        /// afterwards do not appear in that view; a real sub-item's menu shows its current links.
        /// </summary>
        internal override ToolStripItem CreateView(BarItemLink link, bool large)
        {
            var v = new ToolStripDropDownButton();
            Setup(v, large);
            foreach (var l in ItemLinks) v.DropDownItems.Add(l.Item.CreateView(l, false));
            return v;
        }
    }

    public partial class BarItemLink
    {
        public BarItemLink(BarItem item) { Item = item; }
        public BarItem Item { get; private set; }
        public bool BeginGroup { get; set; }
        public BarItemPaintStyle PaintStyle { get; set; }
    }

    public partial class BarItemLinkCollection : List<BarItemLink>
    {
        public event EventHandler CollectionChanged;
        public BarItemLink Add(BarItem item) { return Add(item, false); }
        public BarItemLink Add(BarItem item, bool beginGroup)
        {
            var l = new BarItemLink(item) { BeginGroup = beginGroup };
            base.Add(l);
            if (CollectionChanged != null) CollectionChanged(this, EventArgs.Empty);
            return l;
        }
    }

    public partial class LinkPersistInfo
    {
        public LinkPersistInfo(BarItem item) : this(item, false) { }
        public LinkPersistInfo(BarItem item, bool beginGroup) { Item = item; BeginGroup = beginGroup; }
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, BarItemPaintStyle paintStyle) { Item = item; PaintStyle = paintStyle; }
        public BarItem Item { get; private set; }
        public bool BeginGroup { get; private set; }
        public BarItemPaintStyle PaintStyle { get; private set; }
    }

    // The persisted links of a bar or sub-item: adding them adds the links.
    public partial class LinksInfo : List<LinkPersistInfo>
    {
        readonly BarItemLinkCollection owner;
        public LinksInfo(BarItemLinkCollection owner) { this.owner = owner; }
        public new void AddRange(IEnumerable<LinkPersistInfo> infos)
        {
            foreach (var i in infos) { Add(i); owner.Add(i.Item, i.BeginGroup).PaintStyle = i.PaintStyle; }
        }
    }

    public partial class Bar
    {
        public Bar() { ItemLinks = new BarItemLinkCollection(); LinksPersistInfo = new LinksInfo(ItemLinks); }
        public string BarName { get; set; }
        public string Text { get; set; }
        public int DockCol { get; set; }
        public int DockRow { get; set; }
        public BarDockStyle DockStyle { get; set; }
        public BarItemLinkCollection ItemLinks { get; private set; }
        public LinksInfo LinksPersistInfo { get; private set; }

        internal ToolStrip CreateToolStrip()
        {
            var ts = new ToolStrip { Dock = System.Windows.Forms.DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden, Text = Text };
            foreach (var l in ItemLinks)
            {
                if (l.BeginGroup) ts.Items.Add(new ToolStripSeparator());
                var v = l.Item.CreateView(l, false);
                if (l.PaintStyle == BarItemPaintStyle.CaptionGlyph) v.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText;
                ts.Items.Add(v);
            }
            return ts;
        }
    }

    public partial class BarDockControl : Panel { }

    // Puts each top bar, as a ToolStrip, into the form's top dock control.
    public partial class BarManager : Component, ISupportInitialize
    {
        public BarManager(IContainer container) { if (container != null) container.Add(this); }
        public List<Bar> Bars { get; } = new List<Bar>();
        public List<BarDockControl> DockControls { get; } = new List<BarDockControl>();
        public List<BarItem> Items { get; } = new List<BarItem>();
        public Control Form { get; set; }
        public int MaxItemId { get; set; }
        /// <summary>
        /// These three settings are only stored; nothing here lets the user customize bars or
        /// writes the layout to the registry, as the real BarManager does when they are set.
        /// </summary>
        public bool AllowCustomization { get; set; }
        public bool AllowQuickCustomization { get; set; }
        public bool AutoSaveInRegistry { get; set; }

        public void BeginInit() { }
        /// <summary>
        /// Only bars docked at the top are shown, all inside the first top dock control, and
        /// DockRow and DockCol are ignored; the real BarManager also docks bars at the other edges
        /// or floating and places them by row and column.
        /// </summary>
        public void EndInit()
        {
            var dc = DockControls.Find(d => d.Dock == DockStyle.Top);
            if (dc == null) return;
            foreach (var b in Bars)
            {
                if (b.DockStyle != BarDockStyle.Top) continue;
                var ts = b.CreateToolStrip();
                dc.Height = Math.Max(dc.Height, ts.PreferredSize.Height);
                dc.Controls.Add(ts);
            }
        }
    }
}
