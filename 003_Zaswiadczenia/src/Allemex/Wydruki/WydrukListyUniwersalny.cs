namespace Allemex.Wydruki
{
    /// <summary>
    /// Wydruk listy (A4 pionowo): pieczątka firmy, tytuł i lista w sekcji Detail.
    /// </summary>
    public partial class WydrukListyUniwersalny : DevExpress.XtraReports.UI.XtraReport
    {
        public WydrukListyUniwersalny()
        {
            InitializeComponent();
        }
    }
}
