namespace Allemex.DemontazPojazdow
{
    /// <summary>
    /// Zaświadczenie o przyjęciu niekompletnego pojazdu (wypełniane przez PrzyjeciePojazdu.Drukuj).
    /// </summary>
    public partial class WydrukPrzyjecieNiekompletnegoPojazdu : DevExpress.XtraReports.UI.XtraReport
    {
        public WydrukPrzyjecieNiekompletnegoPojazdu()
        {
            InitializeComponent();
        }
    }
}
