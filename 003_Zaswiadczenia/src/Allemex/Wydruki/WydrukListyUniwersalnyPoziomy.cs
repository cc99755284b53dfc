namespace Allemex.Wydruki
{
    /// <summary>
    /// Wydruk listy (A4 poziomo): pieczątka firmy, tytuł i lista w sekcji Detail.
    /// </summary>
    public partial class WydrukListyUniwersalnyPoziomy : DevExpress.XtraReports.UI.XtraReport
    {
        public WydrukListyUniwersalnyPoziomy()
        {
            InitializeComponent();
        }
    }
}
