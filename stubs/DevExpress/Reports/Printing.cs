// Stands in for DevExpress XtraReports (printing system): page settings, the watermark, the plain preview
// window and the text layout that the report stand-in prints. A printer cannot be had here: printing
// writes the laid-out text to standard output.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraReports.UI;

namespace DevExpress.XtraPrinting
{
    public enum TextAlignment { TopLeft, TopCenter, MiddleLeft, MiddleCenter, BottomLeft, BottomCenter }

    [Flags]
    public enum BorderSide { None = 0, Top = 2 }

    public enum ImageSizeMode { StretchImage }

    public partial class PaddingInfo
    {
        public PaddingInfo(int left, int right, int top, int bottom, float dpi) { }
    }
}

namespace DevExpress.XtraPrinting.Drawing
{
    public partial class Watermark
    {
        public string Text { get; set; } = "";
        public bool ShowBehind { get; set; } = true;
    }
}

namespace DevExpress.XtraPrinting.Preview
{
    /// <summary>The plain preview: a window with the report's laid-out text, read-only.</summary>
    internal partial class PreviewForm : Form
    {
        public PreviewForm(string title, string text)
        {
            Text = title;
            Size = new Size(900, 700);
            Controls.Add(new TextBox
            {
                Multiline = true, ReadOnly = true, WordWrap = false, ScrollBars = ScrollBars.Both,
                Dock = DockStyle.Fill, Font = new Font(FontFamily.GenericMonospace, 9F), Text = text
            });
        }
    }
}

namespace DevExpress.XtraPrinting.Export
{
    /// <summary>Lays out a report's texts into a text document: band by band, control by control.</summary>
    internal static partial class TextLayout
    {
        public static string Document(XtraReport report)
        {
            var lines = new List<string>();
            if (!string.IsNullOrEmpty(report.Watermark.Text))
                lines.Add("[" + report.Watermark.Text + "]");
            foreach (Band band in report.Bands.OrderBy(b => b.Order))
                lines.AddRange(band.Layout());
            return string.Join(Environment.NewLine, lines);
        }

        // Controls that stand at one height share a line, left to right; the heights follow one another.
        public static List<string> Stack(IEnumerable<XRControl> controls)
        {
            return controls.Where(c => c.Visible).OrderBy(c => c.LocationFloat.Y).ThenBy(c => c.LocationFloat.X)
                .GroupBy(c => Math.Round(c.LocationFloat.Y))
                .SelectMany(g => Side(g.Select(c => c.Layout()))).ToList();
        }

        // Parts that are one line each stand side by side on one line; otherwise one under another.
        public static List<string> Side(IEnumerable<List<string>> parts)
        {
            var list = parts.Where(p => p.Count > 0).ToList();
            if (list.Count > 0 && list.All(p => p.Count == 1))
                return new List<string> { string.Join("  ", list.Select(p => p[0])) };
            return list.SelectMany(p => p).ToList();
        }

        public static List<string> Split(string text)
        {
            if (string.IsNullOrWhiteSpace(text)) return new List<string>();
            return text.Replace("\r\n", "\n").Trim('\n').Split('\n').Select(l => l.TrimEnd()).ToList();
        }
    }
}

namespace DevExpress.XtraReports.Parameters
{
    // Holds the namespace that KatalogOdpadow_Okno.cs imports; nothing in it is called.
    internal static partial class NamespaceMarker { }
}
