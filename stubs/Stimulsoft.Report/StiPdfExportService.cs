// Stand-in for Stimulsoft.Report.Export.StiPdfExportService, part of the renderer's plain
// stand-in: ExportPdf writes the report's rendered pages as a simple PDF file, one PDF page per
// rendered page, each line as text in a fixed-width font.
using System.Collections.Generic;
using System.IO;
using System.Text;

namespace Stimulsoft.Report.Export
{
    public class StiPdfExportService
    {
        public void ExportPdf(StiReport report, string path)
        {
            var pages = new List<StiPage>();
            for (int i = 0; i < report.RenderedPages.Count; i++)
                pages.Add(report.RenderedPages[i]);
            if (pages.Count == 0)
                pages.Add(new StiPage());

            // Objects: 1 catalog, 2 page tree, 3 font, then a page and its content per page.
            var objects = new List<string>();
            var kids = new StringBuilder();
            for (int i = 0; i < pages.Count; i++)
                kids.Append(4 + 2 * i).Append(" 0 R ");
            objects.Add("<< /Type /Catalog /Pages 2 0 R >>");
            objects.Add("<< /Type /Pages /Kids [" + kids + "] /Count " + pages.Count + " >>");
            objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>");
            for (int i = 0; i < pages.Count; i++)
            {
                objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 3 0 R >> >> /Contents " + (5 + 2 * i) + " 0 R >>");
                var text = new StringBuilder("BT /F1 9 Tf 11 TL 40 800 Td\n");
                foreach (string line in pages[i].Lines)
                    text.Append('(').Append(Escape(line)).Append(") '\n");
                text.Append("ET");
                objects.Add("<< /Length " + text.Length + " >>\nstream\n" + text + "\nendstream");
            }

            var pdf = new StringBuilder("%PDF-1.4\n");
            var offsets = new List<int>();
            for (int i = 0; i < objects.Count; i++)
            {
                offsets.Add(pdf.Length);
                pdf.Append(i + 1).Append(" 0 obj\n").Append(objects[i]).Append("\nendobj\n");
            }
            int xref = pdf.Length;
            pdf.Append("xref\n0 ").Append(objects.Count + 1).Append("\n0000000000 65535 f \n");
            foreach (int offset in offsets)
                pdf.Append(offset.ToString("D10")).Append(" 00000 n \n");
            pdf.Append("trailer\n<< /Size ").Append(objects.Count + 1).Append(" /Root 1 0 R >>\nstartxref\n")
               .Append(xref).Append("\n%%EOF\n");

            // One byte per character, so the offsets above are byte offsets.
            var bytes = new byte[pdf.Length];
            for (int i = 0; i < pdf.Length; i++)
                bytes[i] = pdf[i] <= 255 ? (byte)pdf[i] : (byte)'?';
            File.WriteAllBytes(path, bytes);
        }

        private static string Escape(string line)
        {
            return line.Replace("\\", "\\\\").Replace("(", "\\(").Replace(")", "\\)").Replace("\r", " ").Replace("\n", " ").Replace("\t", " ");
        }
    }
}
