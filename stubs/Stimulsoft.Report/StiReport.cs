// Stand-in for Stimulsoft.Report.StiReport, a report engine, as a renderer's plain stand-in
// written from i-Mall's callers: the report's layout file is not read (Load keeps only its name
// as the title); Render lays out the registered tables as a plain text listing, one line per
// row, split into pages that RenderedPages holds and StiPdfExportService writes.
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.IO;
using System.Linq;

namespace Stimulsoft.Report
{
    public class StiReport
    {
        internal const int LinesPerPage = 66;
        internal const int CharsPerLine = 95;

        private readonly List<DataTable> tables = new List<DataTable>();
        private string title = "";

        public StiPagesCollection RenderedPages { get; } = new StiPagesCollection();

        public void RegData(DataSet data)
        {
            foreach (DataTable table in data.Tables)
                tables.Add(table);
        }

        public void RegData(DataTable data)
        {
            tables.Add(data);
        }

        public void Load(string path)
        {
            title = Path.GetFileNameWithoutExtension(path.Replace('\\', '/'));
        }

        // Lays the registered data out afresh; the rows are copied, so later changes to the
        // tables do not change the rendered pages.
        public void Render(bool showProgress)
        {
            var lines = new List<string> { title, "" };
            foreach (DataTable table in tables)
            {
                lines.Add(table.TableName);
                lines.Add(string.Join(" | ", table.Columns.Cast<DataColumn>().Select(c => c.ColumnName)));
                foreach (DataRow row in table.Rows)
                    if (row.RowState != DataRowState.Deleted)
                        lines.Add(string.Join(" | ", row.ItemArray.Select(Format)));
                lines.Add("");
            }
            RenderedPages.Clear();
            var page = new StiPage();
            foreach (string line in lines)
                for (int start = 0; start == 0 || start < line.Length; start += CharsPerLine)
                {
                    if (page.Lines.Count == LinesPerPage)
                    {
                        RenderedPages.Add(page);
                        page = new StiPage();
                    }
                    page.Lines.Add(line.Substring(start, Math.Min(CharsPerLine, line.Length - start)));
                }
            RenderedPages.Add(page);
        }

        private static string Format(object value)
        {
            if (value is DateTime)
                return ((DateTime)value).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture);
            return Convert.ToString(value, CultureInfo.InvariantCulture);
        }
    }

    // One rendered page: its lines of text.
    public class StiPage
    {
        internal List<string> Lines { get; } = new List<string>();
    }

    public class StiPagesCollection
    {
        private readonly List<StiPage> pages = new List<StiPage>();

        public int Count
        {
            get { return pages.Count; }
        }

        public StiPage this[int index]
        {
            get { return pages[index]; }
        }

        public void Add(StiPage page)
        {
            pages.Add(page);
        }

        internal void Clear()
        {
            pages.Clear();
        }
    }
}
