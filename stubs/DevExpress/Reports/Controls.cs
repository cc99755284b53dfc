// Stands in for DevExpress XtraReports (report controls): each control holds what the code sets on it and
// gives its texts to the report's text layout.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraPrinting;
using DevExpress.XtraPrinting.Export;

namespace DevExpress.XtraReports.UI
{
    public partial class XRControlCollection : List<XRControl> { }

    public partial class StyleProperties
    {
        public bool UseFont { get; set; }
        public bool UseTextAlignment { get; set; }
        public bool UsePadding { get; set; }
        public bool UseBorders { get; set; }
        public bool UseBorderWidth { get; set; }
    }

    public partial class XRControl : ISupportInitialize
    {
        public string Name { get; set; } = "";
        public virtual string Text { get; set; } = "";
        public bool Visible { get; set; } = true;
        public XRControlCollection Controls { get; } = new XRControlCollection();
        public Font Font { get; set; }
        public PaddingInfo Padding { get; set; }
        public TextAlignment TextAlignment { get; set; }
        public StyleProperties StylePriority { get; } = new StyleProperties();
        public PointFloat LocationFloat { get; set; } = new PointFloat(0F, 0F);
        public SizeF SizeF { get; set; }
        public float HeightF { get { return SizeF.Height; } set { SizeF = new SizeF(SizeF.Width, value); } }
        public bool Multiline { get; set; }
        public BorderSide Borders { get; set; }
        public float BorderWidth { get; set; }
        public bool CanShrink { get; set; }

        /// <summary>The lines this control prints: its children's when it holds any, else its text.</summary>
        internal virtual List<string> Layout()
        {
            return Controls.Count > 0 ? TextLayout.Stack(Controls) : TextLayout.Split(Text);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    public partial class XRLabel : XRControl { }

    public partial class XRLine : XRControl
    {
        /// <summary>
        /// A line prints as 72 dashes of text, where DevExpress draws a line shape.
        /// </summary>
        internal override List<string> Layout() { return new List<string> { new string('-', 72) }; }
    }

    public partial class XRPictureBox : XRControl
    {
        public Image Image { get; set; }
        public ImageSizeMode Sizing { get; set; }
        /// <summary>
        /// A picture prints nothing here, while DevExpress draws Image as Sizing sets.
        /// </summary>
        internal override List<string> Layout() { return new List<string>(); }
    }

    public partial class XRTableCell : XRLabel
    {
        /// <summary>
        /// Weight is only stored, so visible cells print side by side, parted by two spaces, while
        /// DevExpress divides the row's width among the cells by their weights.
        /// </summary>
        public double Weight { get; set; }
    }

    public partial class XRTableCellCollection : List<XRTableCell> { }

    public partial class XRTableRow : XRControl
    {
        public XRTableCellCollection Cells { get; } = new XRTableCellCollection();
        public double Weight { get; set; }
        internal override List<string> Layout() { return TextLayout.Side(Cells.Where(c => c.Visible).Select(c => c.Layout())); }
    }

    public partial class XRTableRowCollection : List<XRTableRow> { }

    public partial class XRTable : XRControl
    {
        public XRTableRowCollection Rows { get; } = new XRTableRowCollection();
        internal override List<string> Layout() { return Rows.Where(r => r.Visible).SelectMany(r => r.Layout()).ToList(); }
    }

    /// <summary>Rich text: holds RTF; its text is the RTF reduced to plain text.</summary>
    public partial class XRRichText : XRControl
    {
        public string Rtf { get; set; } = "";
        public string SerializableRtfString { get { return Rtf; } set { Rtf = value; } }

        public override string Text
        {
            get { return RtfToText(Rtf); }
            set
            {
                var rtf = new StringBuilder(@"{\rtf1\ansi ");
                foreach (char c in (value ?? "").Replace("\r\n", "\n"))
                {
                    if (c == '\n') rtf.Append(@"\par ");
                    else AppendRtfChar(rtf, c);
                }
                Rtf = rtf.Append('}').ToString();
            }
        }

        // One character of text in RTF: \, { and } escaped, anything past ASCII as \uN with N signed 16-bit.
        internal static void AppendRtfChar(StringBuilder rtf, char c)
        {
            if (c == '\\' || c == '{' || c == '}') rtf.Append('\\').Append(c);
            else if (c > 127) rtf.Append(@"\u").Append((short)c).Append('?');
            else rtf.Append(c);
        }

        // The RTF that the rich-edit stand-in, the Text setter and the report's resources write, reduced to
        // its text: the font table is skipped, \par and \line end lines, \uN gives its character.
        internal static string RtfToText(string rtf)
        {
            if (string.IsNullOrEmpty(rtf) || !rtf.TrimStart().StartsWith(@"{\rtf")) return rtf ?? "";
            var text = new StringBuilder();
            foreach (Match m in Regex.Matches(rtf, @"\{\\fonttbl(?:\{[^{}]*\}|[^{}])*\}|\\u(-?\d+)\??|\\([a-z]+)-?\d* ?|\\([\\{}])|[{}\r\n]|[^\\{}\r\n]+"))
            {
                if (m.Groups[1].Success) text.Append((char)(short)int.Parse(m.Groups[1].Value));
                else if (m.Groups[2].Success) { if (m.Groups[2].Value == "par" || m.Groups[2].Value == "line") text.Append('\n'); }
                else if (m.Groups[3].Success) text.Append(m.Groups[3].Value);
                else if ("{}\r\n".IndexOf(m.Value[0]) < 0) text.Append(m.Value);
            }
            return text.ToString().TrimEnd('\n');
        }
    }

    public enum WinControlDrawMethod { Screenshot }
    public enum WinControlPrintMode { AsBricks }

    /// <summary>Holds a window control; a grid prints as its rows, one line a row; another control as its text.</summary>
    public partial class WinControlContainer : XRControl
    {
        /// <summary>
        /// DrawMethod and PrintMode are only stored, so the control prints as text lines whatever
        /// they hold, while DevExpress renders it by them.
        /// </summary>
        public WinControlDrawMethod DrawMethod { get; set; }
        public WinControlPrintMode PrintMode { get; set; }
        public Control WinControl { get; set; }
        public Point Location
        {
            get { return new Point((int)LocationFloat.X, (int)LocationFloat.Y); }
            set { LocationFloat = new PointFloat(value.X, value.Y); }
        }
        public Size Size
        {
            get { return System.Drawing.Size.Round(SizeF); }
            set { SizeF = value; }
        }

        internal override List<string> Layout()
        {
            var grid = WinControl as DataGridView ?? WinControl?.Controls.OfType<DataGridView>().FirstOrDefault();
            if (grid == null) return TextLayout.Split(WinControl?.Text);
            var columns = grid.Columns.Cast<DataGridViewColumn>().Where(c => c.Visible).OrderBy(c => c.DisplayIndex).ToList();
            var lines = new List<string> { string.Join(" | ", columns.Select(c => c.HeaderText)) };
            foreach (DataGridViewRow row in grid.Rows)
                if (!row.IsNewRow)
                    lines.Add(string.Join(" | ", columns.Select(c => Convert.ToString(row.Cells[c.Index].FormattedValue))));
            return lines;
        }
    }
}
