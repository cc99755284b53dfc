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
        public ImageSlider() { SizeMode = PictureBoxSizeMode.StretchImage; }
        public List<Image> Images { get; } = new List<Image>();
        public ImageLayoutMode LayoutMode
        {
            get => layoutMode;
            set { layoutMode = value; SizeMode = value == ImageLayoutMode.Stretch ? PictureBoxSizeMode.StretchImage : value == ImageLayoutMode.TopLeft ? PictureBoxSizeMode.Normal : PictureBoxSizeMode.Zoom; }
        }
        ImageLayoutMode layoutMode = ImageLayoutMode.Stretch;
        public int CurrentImageIndex { get => current; set { current = value; ShowCurrent(); } }
        public Image CurrentImage => Images.Count > 0 ? Images[current] : null;
        public void SlideNext() => CurrentImageIndex = Images.Count == 0 ? 0 : (current + 1) % Images.Count;
        public void SlidePrev() => CurrentImageIndex = Images.Count == 0 ? 0 : (current + Images.Count - 1) % Images.Count;
        void ShowCurrent() { if (Images.Count > 0) { current = Math.Max(0, Math.Min(current, Images.Count - 1)); Image = Images[current]; } }
        public void BeginInit() { }
        public void EndInit() => ShowCurrent();
        protected override void OnMouseClick(MouseEventArgs e) { base.OnMouseClick(e); if (e.X > Width / 2) SlideNext(); else SlidePrev(); }
    }
}
