// Stand-in for DevExpress XtraRichEdit: RichEditControl over RichTextBox. HtmlText takes the simple HTML
// the code writes (span with font-family/font-size, b, br, div with text-align) and RtfText gives it as RTF.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Net;
using System.Text;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace DevExpress.XtraRichEdit.API.Native
{
    public partial class Document { }
}

namespace DevExpress.XtraRichEdit
{
    public partial class RichEditControl : RichTextBox
    {
        string html = "", rtf = "";

        public string HtmlText
        {
            get => html;
            // Unlike DevExpress, which parses any HTML into its document, this stub keeps only
            // font family, point sizes, bold, line breaks and div or p alignment. Other tags and
            // styles, such as italics, colors, tables or images, are dropped, and HtmlText gives
            // back the string as set.
            set { html = value ?? ""; rtf = HtmlToRtf(html, out string plain); Text = plain; }
        }
        /// <summary>
        /// Setting RtfText here only stores the string and empties HtmlText, leaving the shown text
        /// unchanged, whereas DevExpress loads the RTF into the document so it is shown and
        /// HtmlText then returns it as HTML.
        /// </summary>
        public string RtfText { get => rtf; set { rtf = value ?? ""; html = ""; } }

        class Style { public string Font = "Times New Roman"; public int HalfPoints = 24; public bool Bold; public string Align = "left"; }

        static string HtmlToRtf(string html, out string plain)
        {
            var fonts = new List<string>();
            var body = new StringBuilder();
            var text = new StringBuilder();
            var stack = new Stack<Style>();
            var st = new Style();
            bool paraHasText = false;
            string paraAlign = "left";
            Func<string, int> fontIndex = f => { int i = fonts.IndexOf(f); if (i < 0) { fonts.Add(f); i = fonts.Count - 1; } return i; };
            Action<string> startPara = align =>
            {
                if (paraHasText)
                {
                    if (body.ToString().EndsWith("\\line ")) { body.Length -= 6; text.Length--; }
                    body.Append("\\par\r\n"); text.Append('\n');
                }
                body.Append("\\pard").Append(align == "center" ? "\\qc" : align == "right" ? "\\qr" : align == "justify" ? "\\qj" : "\\ql").Append(' ');
                paraAlign = align; paraHasText = false;
            };
            startPara("left");
            foreach (Match m in Regex.Matches(html, "<(/?)([a-zA-Z0-9]+)([^>]*?)(/?)>|([^<]+)"))
            {
                if (m.Groups[5].Success)
                {
                    string t = WebUtility.HtmlDecode(m.Groups[5].Value.Replace("\r", "").Replace("\n", " "));
                    if (t.Length == 0) continue;
                    body.Append("{\\f").Append(fontIndex(st.Font)).Append("\\fs").Append(st.HalfPoints).Append(st.Bold ? "\\b " : " ");
                    foreach (char c in t) XtraReports.UI.XRRichText.AppendRtfChar(body, c);
                    body.Append('}');
                    text.Append(t);
                    paraHasText = true;
                    continue;
                }
                bool close = m.Groups[1].Value == "/", selfClose = m.Groups[4].Value == "/";
                string tag = m.Groups[2].Value.ToLowerInvariant();
                if (tag == "br") { body.Append("\\line "); text.Append('\n'); continue; }
                if (close)
                {
                    if (stack.Count == 0) continue;
                    var prev = st; st = stack.Pop();
                    if (tag == "div" || tag == "p") { if (paraHasText || prev.Align != st.Align) startPara(st.Align); }
                    continue;
                }
                if (selfClose) continue;
                stack.Push(st);
                st = new Style { Font = st.Font, HalfPoints = st.HalfPoints, Bold = st.Bold, Align = st.Align };
                if (tag == "b" || tag == "strong") st.Bold = true;
                var style = Regex.Match(m.Groups[3].Value, "style\\s*=\\s*\"([^\"]*)\"", RegexOptions.IgnoreCase);
                if (style.Success)
                    foreach (string decl in style.Groups[1].Value.Split(';'))
                    {
                        int c = decl.IndexOf(':');
                        if (c < 0) continue;
                        string name = decl.Substring(0, c).Trim().ToLowerInvariant(), val = decl.Substring(c + 1).Trim().Trim('\'', '"');
                        if (name == "font-family") st.Font = val.Split(',')[0].Trim().Trim('\'', '"');
                        else if (name == "font-size" && val.EndsWith("pt") && double.TryParse(val.Substring(0, val.Length - 2), NumberStyles.Float, CultureInfo.InvariantCulture, out double pt)) st.HalfPoints = (int)Math.Round(pt * 2);
                        else if (name == "font-weight") st.Bold = val == "bold" || val == "700";
                        else if (name == "text-align") st.Align = val.ToLowerInvariant();
                    }
                if ((tag == "div" || tag == "p") && (paraHasText || st.Align != paraAlign)) startPara(st.Align);
            }
            body.Append(paraHasText ? "\\par\r\n}" : "}");
            var head = new StringBuilder("{\\rtf1\\ansi\\ansicpg1252\\deff0{\\fonttbl");
            if (fonts.Count == 0) fonts.Add("Times New Roman");
            for (int i = 0; i < fonts.Count; i++) head.Append("{\\f").Append(i).Append("\\fnil ").Append(fonts[i]).Append(";}");
            head.Append("}\r\n");
            plain = text.ToString().TrimEnd('\n');
            return head.Append(body).ToString();
        }
    }
}
