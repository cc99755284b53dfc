// Stands in for DevExpress XtraReports (the report, its bands and the print tool): CreateDocument lays out
// the report's texts into a text document; the preview is a plain window of that text; a printer cannot be
// had here, so printing writes the text, headed with the printer's name, to standard output.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using DevExpress.XtraPrinting.Drawing;
using DevExpress.XtraPrinting.Export;
using DevExpress.XtraPrinting.Preview;

namespace DevExpress.XtraReports.UI
{
    public partial class Band : XRControl
    {
        internal virtual int Order { get { return 3; } }
    }

    public partial class TopMarginBand : Band { internal override int Order { get { return 0; } } }
    public partial class PageHeaderBand : Band { internal override int Order { get { return 1; } } }
    public partial class DetailBand : Band { }
    public partial class PageFooterBand : Band { internal override int Order { get { return 4; } } }
    public partial class BottomMarginBand : Band { internal override int Order { get { return 5; } } }

    public partial class BandCollection : List<Band> { }

    public partial class XtraReport : Component, ISupportInitialize
    {
        public BandCollection Bands { get; } = new BandCollection();
        public string PrinterName { get; set; } = "";
        public Watermark Watermark { get; } = new Watermark();
        public bool DrawGrid { get; set; }
        public Font Font { get; set; }
        public Margins Margins { get; set; }
        public int PageHeight { get; set; }
        public int PageWidth { get; set; }
        public PaperKind PaperKind { get; set; }
        public float SnapGridSize { get; set; }
        public string Version { get; set; }

        /// <summary>The text document that CreateDocument laid out (null before).</summary>
        internal string DocumentText { get; private set; }

        public void CreateDocument()
        {
            DocumentText = TextLayout.Document(this);
        }

        public void ShowPreview()
        {
            CreateDocument();
            new PreviewForm(GetType().Name, DocumentText.Replace("\r\n", "\n").Replace("\n", "\r\n")).Show();
        }

        public void Print()
        {
            CreateDocument();
            new ReportPrintTool(this).Print(PrinterName);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    public partial class ReportPrintTool
    {
        private readonly XtraReport report;

        public ReportPrintTool(XtraReport report)
        {
            this.report = report;
        }

        public void Print(string printerName)
        {
            if (report.DocumentText == null) report.CreateDocument();
            Console.WriteLine("=== " + (string.IsNullOrEmpty(printerName) ? "default printer" : "printer: " + printerName) + " ===");
            Console.WriteLine(report.DocumentText);
        }
    }
}
