// Stand-in for DevExpress XtraEditors ImageSlider: a PictureBox showing one of its Images; a click on
// the right half shows the next image, on the left half the previous one.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils.Drawing;

namespace DevExpress.XtraEditors.Controls
{
    public partial class ImageSlider : PictureBox, ISupportInitialize
    {
        int current;
        ImageLayoutMode layoutMode = ImageLayoutMode.Stretch;
        public ImageSlider() { SizeMode = PictureBoxSizeMode.StretchImage; }
        public List<Image> Images { get; } = new List<Image>();
        public ImageLayoutMode LayoutMode
        {
            get => layoutMode;
            set { layoutMode = value; SizeMode = value == ImageLayoutMode.Stretch ? PictureBoxSizeMode.StretchImage : value == ImageLayoutMode.TopLeft ? PictureBoxSizeMode.Normal : PictureBoxSizeMode.Zoom; }
        }
        void Show(int index) { if (Images.Count > 0) { current = (index + Images.Count) % Images.Count; Image = Images[current]; } }
        public void BeginInit() { }
        public void EndInit() => Show(current);
        protected override void OnMouseClick(MouseEventArgs e) { base.OnMouseClick(e); Show(e.X > Width / 2 ? current + 1 : current - 1); }
    }
}
