/*
 * A persistent XPO record for one vehicle: make, model, type, category, own mass and production
 * year. KatalogPojazdow lists these records through an XPCollection bound to its grid.
 */
using DevExpress.Xpo;

namespace Zaswiadczenia
{
    /// <summary>
    /// Pojazd z katalogu pojazdow (zapisywany przy wystawieniu zaswiadczenia)
    /// </summary>
    public class DefinicjaPojazdu : XPObject
    {
        public DefinicjaPojazdu() { }

        public DefinicjaPojazdu(Session session)
            : base(session)
        {
        }

        public override void AfterConstruction()
        {
            base.AfterConstruction();
        }

        public string Marka { get; set; }
        public string Model { get; set; }
        public string Typ { get; set; }
        public string Kategoria { get; set; }
        public decimal MasaWlasna { get; set; }
        public int RokProdukcji { get; set; }
    }
}
