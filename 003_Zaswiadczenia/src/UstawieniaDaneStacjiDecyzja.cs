/*
 * Persists a station's decision through XPO: its issue date, kind, number, an Aktywna flag, and
 * the issuing body's name and address. PelnyAdresWiersz joins that address into one display line,
 * and PobierzAktywna looks up a decision flagged Aktywna.
 */
using System;
using DevExpress.Xpo;
using DevExpress.Data.Filtering;

namespace Zaswiadczenia
{
    /// <summary>
    /// Decyzja (zezwolenie / pozwolenie) stacji - organ wydajacy i numer
    /// </summary>
    public class UstawieniaDaneStacjiDecyzja : XPObject
    {
        public UstawieniaDaneStacjiDecyzja() { }

        public UstawieniaDaneStacjiDecyzja(Session session)
            : base(session)
        {
        }

        public override void AfterConstruction()
        {
            base.AfterConstruction();
        }

        public bool Aktywna { get; set; }
        public DateTime DataWydania { get; set; }
        public string RodzajDecyzji { get; set; }
        public string NumerDecyzji { get; set; }
        public string Nazwa { get; set; }
        public string Ulica { get; set; }
        public string NumerLokalu { get; set; }
        public string KodPocztowy { get; set; }
        public string Miasto { get; set; }

        /// <summary>
        /// Computed on every read and not stored in the database.
        /// </summary>
        [NonPersistent]
        public string PelnyAdresWiersz
        {
            get
            {
                // With Ulica Polna, NumerLokalu 5, KodPocztowy 00-001 and Miasto Gniezno this
                // gives "Polna 5, 00-001 Gniezno". With an empty or null NumerLokalu it gives
                // "Polna, 00-001 Gniezno".
                if (!String.IsNullOrEmpty(NumerLokalu))
                    return String.Format("{0} {1}, {2} {3}", Ulica, NumerLokalu, KodPocztowy, Miasto);
                return String.Format("{0}, {1} {2}", Ulica, KodPocztowy, Miasto);
            }
        }

        /// <summary>
        /// Aktywna decyzja albo null, gdy zadnej nie zaznaczono
        /// </summary>
        public static UstawieniaDaneStacjiDecyzja PobierzAktywna()
        {
            // Nothing here enforces a single active decision; if several are flagged, the first in
            // the collection is returned.
            using (var xpc = new XPCollection(typeof(UstawieniaDaneStacjiDecyzja), CriteriaOperator.Parse("Aktywna = ?", true)))
            {
                if (xpc.Count > 0)
                    return (UstawieniaDaneStacjiDecyzja)xpc[0];

                return null;
            }
        }
    }
}
