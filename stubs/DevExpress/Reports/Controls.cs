// Stands in for DevExpress XtraReports (report controls): each control holds what the code sets on it and
// gives its texts to the report's text layout.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Text;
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
        internal override List<string> Layout() { return new List<string> { new string('-', 72) }; }
    }

    public partial class XRPictureBox : XRControl
    {
        public Image Image { get; set; }
        public ImageSizeMode Sizing { get; set; }
        internal override List<string> Layout() { return new List<string>(); }
    }

    public partial class XRTableCell : XRLabel
    {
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
                    else if (c == '\\' || c == '{' || c == '}') rtf.Append('\\').Append(c);
                    else if (c > 127) rtf.Append(@"\u").Append((int)(short)c).Append('?');
                    else rtf.Append(c);
                }
                Rtf = rtf.Append('}').ToString();
            }
        }

        // A small reduction of RTF to its text: groups of fonts, colours, styles and other hidden
        // destinations are skipped, \par and \line end lines, \uN and \'hh give their characters.
        internal static string RtfToText(string rtf)
        {
            if (string.IsNullOrEmpty(rtf) || !rtf.TrimStart().StartsWith(@"{\rtf")) return rtf ?? "";
            var text = new StringBuilder();
            var hidden = new Stack<bool>();
            bool skip = false;
            int uc = 1, toSkip = 0;
            Encoding code = Encoding.GetEncoding(1252);
            for (int i = 0; i < rtf.Length; i++)
            {
                char c = rtf[i];
                if (c == '{') { hidden.Push(skip); continue; }
                if (c == '}') { skip = hidden.Count > 0 && hidden.Pop(); continue; }
                if (c == '\r' || c == '\n') continue;
                if (c != '\\')
                {
                    if (toSkip > 0) toSkip--;
                    else if (!skip) text.Append(c);
                    continue;
                }
                if (++i >= rtf.Length) break;
                c = rtf[i];
                if (c == '\\' || c == '{' || c == '}') { if (!skip) text.Append(c); continue; }
                if (c == '*') { skip = true; continue; }
                if (c == '~') { if (!skip) text.Append(' '); continue; }
                if (c == '\'')
                {
                    if (i + 2 < rtf.Length)
                    {
                        byte b = Convert.ToByte(rtf.Substring(i + 1, 2), 16);
                        if (toSkip > 0) toSkip--;
                        else if (!skip) text.Append(code.GetString(new[] { b }));
                    }
                    i += 2;
                    continue;
                }
                if (!char.IsLetter(c)) continue;
                int start = i;
                while (i < rtf.Length && char.IsLetter(rtf[i])) i++;
                string word = rtf.Substring(start, i - start);
                int numStart = i;
                if (i < rtf.Length && rtf[i] == '-') i++;
                while (i < rtf.Length && char.IsDigit(rtf[i])) i++;
                int? num = i > numStart ? int.Parse(rtf.Substring(numStart, i - numStart)) : (int?)null;
                if (i >= rtf.Length || rtf[i] != ' ') i--;
                switch (word)
                {
                    case "par": case "line": if (!skip) text.Append('\n'); break;
                    case "tab": if (!skip) text.Append('\t'); break;
                    case "uc": uc = num ?? 1; break;
                    case "u": if (!skip) text.Append((char)(num ?? 0)); toSkip = uc; break;
                    case "ansicpg": try { code = Encoding.GetEncoding(num ?? 1252); } catch (Exception) { } break;
                    case "fonttbl": case "colortbl": case "stylesheet": case "info": case "pict": case "header": case "footer":
                        skip = true; break;
                }
            }
            return text.ToString().TrimEnd('\n');
        }
    }

    public enum WinControlDrawMethod { Screenshot }
    public enum WinControlPrintMode { AsBricks }

    /// <summary>Holds a window control; a grid prints as its rows, one line a row; another control as its text.</summary>
    public partial class WinControlContainer : XRControl
    {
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
