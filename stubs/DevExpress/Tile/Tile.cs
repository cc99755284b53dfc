// Stands in for DevExpress XtraEditors tile control (TileControl, TileGroup, TileItem, elements): tiles shown as plain buttons.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraEditors
{
    /// <summary>
    /// Small and Large, which DevExpress also has, are missing here.
    /// </summary>
    public enum TileItemSize { Default, Medium, Wide }
    public enum TileItemContentAlignment { Default, TopLeft, TopCenter, MiddleLeft, MiddleCenter, BottomLeft, BottomCenter, BottomRight }
    public enum TileItemImageScaleMode { Default, Squeeze, Stretch, ZoomInside }
    public enum TileControlScrollMode { Default, ScrollButtons }

    public delegate void TileItemClickEventHandler(object sender, TileItemEventArgs e);

    public partial class TileItemEventArgs : EventArgs
    {
        public TileItemEventArgs(TileItem item) { Item = item; }
        public TileItem Item { get; private set; }
    }

    public partial class TileItemAppearances
    {
        DevExpress.Utils.AppearanceObject normal;
        public DevExpress.Utils.AppearanceObject Normal { get { return normal ?? (normal = new DevExpress.Utils.AppearanceObject()); } }
    }

    public partial class TileItemElement
    {
        string text = "";
        Image image;
        internal TileItem Owner;
        public string Text { get { return text; } set { text = value ?? ""; if (Owner != null) Owner.Refresh(); } }
        public Image Image { get { return image; } set { image = value; if (Owner != null) Owner.Refresh(); } }
        /// <summary>
        /// ImageAlignment, ImageScaleMode, TextAlignment and the element's Appearance are only
        /// stored: Refresh stacks the element texts on one button under the first element image,
        /// while DevExpress places each element by them.
        /// </summary>
        public TileItemContentAlignment ImageAlignment { get; set; }
        public TileItemImageScaleMode ImageScaleMode { get; set; }
        public TileItemContentAlignment TextAlignment { get; set; }
        public TileItemAppearances Appearance { get; } = new TileItemAppearances();
    }

    public partial class TileItemElementCollection : List<TileItemElement>
    {
        readonly TileItem owner;
        public TileItemElementCollection(TileItem owner) { this.owner = owner; }
        public new void Add(TileItemElement e) { e.Owner = owner; base.Add(e); owner.Refresh(); }
    }

    public partial class TileItem : Component
    {
        bool visible = true;
        internal Button View;
        internal TileGroup Group;

        public TileItem() { Elements = new TileItemElementCollection(this); }
        public TileItemElementCollection Elements { get; private set; }
        public TileItemAppearances AppearanceItem { get; } = new TileItemAppearances();
        public int Id { get; set; }
        public string Name { get; set; }
        public bool IsLarge { get { return ItemSize == TileItemSize.Wide; } set { ItemSize = value ? TileItemSize.Wide : TileItemSize.Medium; } }
        public TileItemSize ItemSize { get; set; }
        /// <summary>
        /// In this stub the background image, its alignment and its scale mode are never drawn,
        /// unlike DevExpress.
        /// </summary>
        public Image BackgroundImage { get; set; }
        public TileItemContentAlignment BackgroundImageAlignment { get; set; }
        public TileItemImageScaleMode BackgroundImageScaleMode { get; set; }
        public bool Visible { get { return visible; } set { visible = value; Refresh(); } }

        // The caption is the first element's text.
        public string Text
        {
            get { return Elements.Count > 0 ? Elements[0].Text : ""; }
            set { if (Elements.Count == 0) Elements.Add(new TileItemElement()); Elements[0].Text = value; }
        }

        public event TileItemClickEventHandler ItemClick;

        public void PerformClick()
        {
            if (visible && ItemClick != null) ItemClick(this, new TileItemEventArgs(this));
        }

        internal Button CreateView()
        {
            View = new Button { Margin = new Padding(4), TextAlign = ContentAlignment.MiddleCenter, TextImageRelation = TextImageRelation.ImageAboveText };
            View.Click += (s, e) => PerformClick();
            Refresh();
            return View;
        }

        internal void Refresh()
        {
            if (View == null) return;
            var lines = new List<string>();
            Image img = null;
            foreach (var el in Elements) { if (el.Text.Length > 0) lines.Add(el.Text); if (img == null) img = el.Image; }
            View.Text = string.Join(Environment.NewLine, lines).Replace("&", "&&");
            View.Image = img;
            View.Visible = visible;
            var a = AppearanceItem.Normal;
            if (!a.BackColor.IsEmpty) View.BackColor = a.BackColor;
            if (!a.ForeColor.IsEmpty) View.ForeColor = a.ForeColor;
            View.Size = ItemSize == TileItemSize.Wide ? new Size(250, 120) : new Size(120, 120);
        }
    }

    public partial class TileItemCollection : List<TileItem>
    {
        readonly TileGroup owner;
        public TileItemCollection(TileGroup owner) { this.owner = owner; }
        public new void Add(TileItem i) { i.Group = owner; base.Add(i); owner.Changed(); }
    }

    public partial class TileGroup : Component
    {
        public TileGroup() { Items = new TileItemCollection(this); }
        public TileItemCollection Items { get; private set; }
        public string Name { get; set; }
        public string Text { get; set; }
        internal TileControl Control;
        internal void Changed() { if (Control != null) Control.Rebuild(); }
    }

    public partial class TileGroupCollection : List<TileGroup>
    {
        readonly TileControl owner;
        public TileGroupCollection(TileControl owner) { this.owner = owner; }
        public new void Add(TileGroup g) { g.Control = owner; base.Add(g); owner.Rebuild(); }
    }

    // Shows its title and, group by group, each tile as a button in a scrolling flow.
    public partial class TileControl : Panel
    {
        readonly FlowLayoutPanel flow = new FlowLayoutPanel { Dock = DockStyle.Fill, AutoScroll = true };
        readonly Label title = new Label { Dock = DockStyle.Top, Height = 36, Font = new Font(FontFamily.GenericSansSerif, 14f), Visible = false };

        public TileControl()
        {
            Groups = new TileGroupCollection(this);
            Controls.Add(flow);
            Controls.Add(title);
        }

        public TileGroupCollection Groups { get; private set; }
        public int MaxId { get; set; }
        public int Position { get; set; }
        /// <summary>
        /// MaxId, Position and ScrollMode are only stored, so the tiles scroll with the flow
        /// panel's scroll bars whatever the mode, where DevExpress shows scroll buttons for
        /// ScrollButtons.
        /// </summary>
        public TileControlScrollMode ScrollMode { get; set; }
        bool showGroupText;
        public bool ShowGroupText { get { return showGroupText; } set { showGroupText = value; Rebuild(); } }
        bool showText;
        public bool ShowText { get { return showText; } set { showText = value; title.Visible = value; } }
        public override string Text { get { return base.Text; } set { base.Text = value; title.Text = value; } }

        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); Rebuild(); }

        internal void Rebuild()
        {
            flow.SuspendLayout();
            flow.Controls.Clear();
            foreach (var g in Groups)
            {
                if (ShowGroupText && !string.IsNullOrEmpty(g.Text))
                {
                    var l = new Label { Text = g.Text, AutoSize = true, Margin = new Padding(4, 12, 4, 4) };
                    flow.Controls.Add(l);
                    flow.SetFlowBreak(l, true);
                }
                Control last = null;
                foreach (var i in g.Items) { last = i.View ?? i.CreateView(); i.Refresh(); flow.Controls.Add(last); flow.SetFlowBreak(last, false); }
                if (last != null) flow.SetFlowBreak(last, true);
            }
            flow.ResumeLayout();
        }
    }
}
