// Stand-in for DevExpress XtraLayout: LayoutControl is a Panel hosting the controls at the places the
// designer gave them; its items are plain objects that show or hide their control, put a caption label
// beside it, show an empty space's visible text in its place, and let a tabbed group switch its pages
// with a row of buttons.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraLayout.Utils;

namespace DevExpress.XtraLayout.Utils
{
    /// <summary>
    /// This stub has just two values, while the DevExpress enum also has OnlyInCustomization and
    /// OnlyInRuntime.
    /// </summary>
    public enum LayoutVisibility { Always, Never }

    public partial struct Padding
    {
        public Padding(int left, int right, int top, int bottom) { Left = left; Right = right; Top = top; Bottom = bottom; }
        public int Left { get; set; }
        public int Right { get; set; }
        public int Top { get; set; }
        public int Bottom { get; set; }
    }
}

namespace DevExpress.XtraLayout
{
    public enum SizeConstraintsType { Default, Custom }
    public enum TextAlignModeItem { UseParentOptions, AutoSize }

    public partial class BaseLayoutItem : Component, ISupportInitialize
    {
        string text = "";
        bool textVisible = true;
        LayoutVisibility visibility;
        public string Name { get; set; }
        public string Text { get => text; set { text = value ?? ""; Relayout(); } }
        public string CustomizationFormText { get; set; }
        public bool TextVisible { get => textVisible; set { textVisible = value; Relayout(); } }
        public LayoutVisibility Visibility { get => visibility; set { visibility = value; Relayout(); } }
        /// <summary>
        /// Location, Size, MinSize, MaxSize and SizeConstraintsType are only stored here, so a
        /// control keeps the bounds it already has, while DevExpress places and sizes each item's
        /// control from its item.
        /// </summary>
        public Point Location { get; set; }
        public Size Size { get; set; }
        public Size MinSize { get; set; }
        public Size MaxSize { get; set; }
        public SizeConstraintsType SizeConstraintsType { get; set; }
        public Size TextSize { get; set; }
        public int TextToControlDistance { get; set; } = 5;
        public Locations TextLocation { get; set; }
        public DevExpress.XtraLayout.Utils.Padding Padding { get; set; }
        public DevExpress.XtraLayout.Utils.Padding Spacing { get; set; }
        public bool AllowHotTrack { get; set; }
        /// <summary>
        /// In this stub neither flag nor AppearanceItemCaption changes the caption, which shows its
        /// text as it stands in the form's font; DevExpress hot-tracks items, renders HTML tags
        /// when allowed and applies the caption appearance.
        /// </summary>
        public bool AllowHtmlStringInCaption { get; set; }
        public AppearanceObject AppearanceItemCaption { get; } = new AppearanceObject();
        public LayoutControlGroup Parent { get; internal set; }
        internal virtual LayoutControl Owner => Parent?.Owner;
        protected void Relayout() => Owner?.ArrangeItems();
        public void BeginInit() { }
        public void EndInit() { Relayout(); }
    }

    public partial class LayoutControlItem : BaseLayoutItem
    {
        Control control;
        public Control Control { get => control; set { control = value; Relayout(); } }
        public TextAlignModeItem TextAlignMode { get; set; }
    }

    public partial class EmptySpaceItem : BaseLayoutItem { public EmptySpaceItem() { TextVisible = false; } }

    public partial class LayoutItemCollection : Collection<BaseLayoutItem>
    {
        readonly LayoutControlGroup group;
        public LayoutItemCollection(LayoutControlGroup group) { this.group = group; }
        public void AddRange(BaseLayoutItem[] items) { foreach (var i in items) Add(i); }
        protected override void InsertItem(int index, BaseLayoutItem item) { item.Parent = group; base.InsertItem(index, item); group.Owner?.ArrangeItems(); }
    }

    public partial class LayoutControlGroup : BaseLayoutItem
    {
        internal LayoutControl RootOwner;
        public LayoutControlGroup() { Items = new LayoutItemCollection(this); }
        public LayoutItemCollection Items { get; }
        public bool GroupBordersVisible { get; set; } = true;
        public DefaultBoolean EnableIndentsWithoutBorders { get; set; }
        public AppearanceObject AppearanceGroup { get; } = new AppearanceObject();
        internal override LayoutControl Owner => RootOwner ?? Parent?.Owner;
    }

    public partial class TabbedControlGroup : LayoutControlGroup
    {
        LayoutControlGroup selected;
        public TabbedControlGroup() { TabPages = new LayoutItemCollection(this); }
        public LayoutItemCollection TabPages { get; }
        public LayoutControlGroup SelectedTabPage
        {
            get => selected ?? TabPages.OfType<LayoutControlGroup>().FirstOrDefault();
            set { selected = value; Relayout(); }
        }
        public int SelectedTabPageIndex
        {
            get => TabPages.IndexOf(SelectedTabPage);
            set { if (value >= 0 && value < TabPages.Count) SelectedTabPage = TabPages[value] as LayoutControlGroup; }
        }
    }

    public partial class LayoutControl : Panel, ISupportInitialize
    {
        LayoutControlGroup root;
        readonly Dictionary<BaseLayoutItem, Control> captions = new Dictionary<BaseLayoutItem, Control>();
        bool initializing, arranging;
        SizeF scale = new SizeF(1, 1);

        public LayoutControl() { AutoScroll = true; }
        public LayoutControlGroup Root { get => root; set { if (root != null) root.RootOwner = null; root = value; if (root != null) root.RootOwner = this; ArrangeItems(); } }
        public void BeginInit() => initializing = true;
        public void EndInit() { initializing = false; ArrangeItems(); }
        protected override void OnCreateControl() { base.OnCreateControl(); ArrangeItems(); }
        // The form's scaling to its font moves the controls; the items' places, in the designer's units, follow.
        protected override void ScaleControl(SizeF factor, BoundsSpecified specified) { scale = new SizeF(scale.Width * factor.Width, scale.Height * factor.Height); base.ScaleControl(factor, specified); }
        Point At(int x, int y) => new Point((int)(x * scale.Width), (int)(y * scale.Height));

        static bool Hidden(BaseLayoutItem item) => item.Visibility == LayoutVisibility.Never;

        IEnumerable<(BaseLayoutItem item, bool shown)> Walk(BaseLayoutItem item, bool shown)
        {
            shown = shown && !Hidden(item);
            yield return (item, shown);
            if (item is TabbedControlGroup tabs)
            {
                foreach (var page in tabs.TabPages)
                    foreach (var x in Walk(page, shown && page == tabs.SelectedTabPage)) yield return x;
            }
            else if (item is LayoutControlGroup g)
                foreach (var child in g.Items)
                    foreach (var x in Walk(child, shown)) yield return x;
        }

        static IEnumerable<Control> ControlsOf(BaseLayoutItem item)
        {
            if (item is LayoutControlItem li && li.Control != null) yield return li.Control;
            var children = item is TabbedControlGroup t ? t.TabPages : (item as LayoutControlGroup)?.Items;
            if (children != null) foreach (var c in children) foreach (var x in ControlsOf(c)) yield return x;
        }

        // Shows each item's control (or hides it), with a caption label beside it and page buttons for tabs.
        internal void ArrangeItems()
        {
            if (initializing || arranging || root == null) return;
            arranging = true;
            SuspendLayout();
            try
            {
                foreach (var c in captions.Values) { Controls.Remove(c); c.Dispose(); }
                captions.Clear();
                foreach (var (item, shown) in Walk(root, true).ToList())
                {
                    if (item is LayoutControlItem li && li.Control != null)
                    {
                        Control c = li.Control;
                        if (c.Parent != this) Controls.Add(c);
                        c.Visible = shown;
                        if (shown && li.TextVisible && li.Text.Length > 0) AddCaption(li, c);
                    }
                    else if (item is TabbedControlGroup tabs && shown) AddTabButtons(tabs);
                    else if (item is EmptySpaceItem es && shown && es.TextVisible && es.Parent != null) AddText(es);
                }
            }
            finally { ResumeLayout(true); arranging = false; }
            Invalidate();
        }

        /// <summary>
        /// The caption is a Label added to Controls, so this control's Controls also holds caption
        /// labels and tab strips, unlike DevExpress, which paints captions and tab headers itself.
        /// </summary>
        void AddCaption(LayoutControlItem li, Control c)
        {
            Size sz = TextRenderer.MeasureText(li.Text, Font);
            var label = new Label { Text = li.Text, AutoSize = false, Size = new Size(sz.Width + 2, sz.Height), TextAlign = ContentAlignment.MiddleLeft, BackColor = Color.Transparent };
            // Only Top is handled on its own; any other TextLocation, Right and Bottom included,
            // puts the caption before the control, while DevExpress places it on the side named.
            if (li.TextLocation == Locations.Top) label.Location = new Point(c.Left, Math.Max(0, c.Top - sz.Height - 2));
            else
            {
                // Right-aligned before the control, clipped so it does not run over the control before it in the row.
                int limit = Controls.Cast<Control>().Where(o => o != c && o.Visible && !captions.ContainsValue(o) && o.Right <= c.Left && o.Bottom > c.Top && o.Top < c.Bottom).Select(o => o.Right + 2).DefaultIfEmpty(0).Max();
                int x = Math.Max(limit, c.Left - li.TextToControlDistance - label.Width);
                label.Width = Math.Max(0, c.Left - li.TextToControlDistance - x + 2);
                label.AutoEllipsis = true;
                label.Location = new Point(x, c.Top + Math.Max(0, (Math.Min(c.Height, 22) - sz.Height) / 2));
            }
            Controls.Add(label);
            captions[li] = label;
        }

        void AddText(EmptySpaceItem es)
        {
            Point o = Origin(es.Parent), a = At(es.Location.X, es.Location.Y), b = At(es.Location.X + es.Size.Width, es.Location.Y + es.Size.Height);
            var label = new Label { Text = es.Text, AutoSize = false, Bounds = new Rectangle(o.X + a.X, o.Y + a.Y, b.X - a.X, b.Y - a.Y), TextAlign = ContentAlignment.MiddleLeft, BackColor = Color.Transparent };
            Controls.Add(label);
            captions[es] = label;
        }

        // Where a group's items start: found from its shown items' controls (each ends at its item's right and
        // bottom, less the item's padding), or else from its parent's, past its own padding, border and caption.
        Point Origin(LayoutControlGroup g)
        {
            var ends = g.Items.OfType<LayoutControlItem>().Where(i => i.Control != null && !Hidden(i)).Select(i =>
                { Point e = At(i.Location.X + i.Size.Width, i.Location.Y + i.Size.Height); return new Point(i.Control.Right + i.Padding.Right - e.X, i.Control.Bottom + i.Padding.Bottom - e.Y); }).ToList();
            if (ends.Count > 0) return new Point(ends.Max(p => p.X), ends.Max(p => p.Y));
            if (g.Parent == null) return Point.Empty;
            Point o = Origin(g.Parent), a = At(g.Location.X + g.Padding.Left + (g.GroupBordersVisible ? 3 : 0), g.Location.Y + g.Padding.Top + (g.GroupBordersVisible ? 22 : 0));
            return new Point(o.X + a.X, o.Y + a.Y);
        }

        void AddTabButtons(TabbedControlGroup tabs)
        {
            var all = ControlsOf(tabs).ToList();
            if (all.Count == 0) return;
            int x = all.Min(c => c.Left), y = Math.Max(0, all.Min(c => c.Top) - 24);
            var strip = new FlowLayoutPanel { Location = new Point(x, y), Height = 23, Width = Math.Max(50, all.Max(c => c.Right) - x), Margin = System.Windows.Forms.Padding.Empty, Padding = System.Windows.Forms.Padding.Empty };
            foreach (var page in tabs.TabPages.OfType<LayoutControlGroup>())
            {
                bool current = page == tabs.SelectedTabPage;
                var b = new Button { Text = page.Text, AutoSize = true, Height = 22, Margin = new System.Windows.Forms.Padding(0, 0, 2, 0), FlatStyle = current ? FlatStyle.Standard : FlatStyle.Flat, Font = current ? new Font(Font, FontStyle.Bold) : Font };
                var p = page;
                b.Click += (s, e) => BeginInvoke((Action)(() => tabs.SelectedTabPage = p));
                strip.Controls.Add(b);
            }
            Controls.Add(strip);
            captions[tabs] = strip;
        }

        // A group's frame encloses its shown controls, their captions, its empty spaces' texts and the frames of its inner groups.
        Rectangle Frame(LayoutControlGroup g, out int th)
        {
            th = 0;
            Rectangle r = Rectangle.Empty;
            foreach (var item in g is TabbedControlGroup t ? t.TabPages : g.Items)
            {
                if (Hidden(item)) continue;
                Rectangle b = Rectangle.Empty;
                if (item is LayoutControlItem li && li.Control != null && li.Control.Visible)
                {
                    b = li.Control.Bounds;
                    if (captions.TryGetValue(li, out var cap)) b = Rectangle.Union(b, cap.Bounds);
                }
                else if (item is LayoutControlGroup sub) b = Frame(sub, out _);
                else if (captions.TryGetValue(item, out var text)) b = text.Bounds;
                if (!b.IsEmpty) r = r.IsEmpty ? b : Rectangle.Union(r, b);
            }
            if (r.IsEmpty || !g.GroupBordersVisible || g.Parent is TabbedControlGroup) return r;
            r.Inflate(3, 3);
            th = g.TextVisible ? TextRenderer.MeasureText(g.Text, Font).Height : 0;
            return Rectangle.FromLTRB(r.Left, r.Top - th, r.Right, r.Bottom);
        }

        // Group captions and frames around the controls of each bordered group.
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (root == null) return;
            foreach (var (item, shown) in Walk(root, true))
            {
                if (!shown || item == root || !(item is LayoutControlGroup g) || item is TabbedControlGroup || g.Parent is TabbedControlGroup || !g.GroupBordersVisible) continue;
                Rectangle r = Frame(g, out int th);
                if (r.IsEmpty) continue;
                e.Graphics.DrawRectangle(SystemPens.ControlDark, r);
                if (th > 0) TextRenderer.DrawText(e.Graphics, g.Text, new Font(Font, FontStyle.Bold), new Point(r.Left + 3, r.Top + 1), ForeColor);
            }
        }
    }
}
