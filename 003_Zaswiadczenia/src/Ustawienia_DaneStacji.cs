/*
 * Persists a record holding a name, address parts and NIP/REGON through XPO. It also builds two
 * read-only address strings from those fields and, through PobierzDane, loads the stored record.
 */
using System.Resources ;
using System.Windows.Forms ;
using DevExpress.Utils ;
using DevExpress.XtraEditors ;
using DevExpress.Xpo ;
using DevExpress.Data.Filtering ;
using Zaswiadczenia ;

namespace Zaswiadczenia
{
    public class Ustawienia_DaneStacji : XPObject
    {
        public Ustawienia_DaneStacji ()
        {
        }
        public Ustawienia_DaneStacji ( DevExpress.Xpo.Session session ) : base ( session )
        {
        }
        public override void AfterConstruction ()
        {
            base.AfterConstruction () ;
        }

        public int RodzajDzialalnosci { get; set; }
        public string Nazwa { get; set; }
        public string Ulica { get; set; }
        public string NumerLokalu { get; set; }
        public string NumerDomu { get; set; }
        public string Miasto { get; set; }
        public string KodPocztowy { get; set; }
        public string NIP { get; set; }
        public string REGON { get; set; }

        [NonPersistent]
        public string PelnyAdres
        {
            get
            {
                // The flat number is printed only when non-empty, e.g. Ulica "A", NumerDomu "1",
                // NumerLokalu "2", KodPocztowy "K", Miasto "B" gives "A 1 2\r\nK B"; null fields
                // format as empty text.
                if ( ! string.IsNullOrEmpty ( NumerLokalu ) ) return string.Format ( "{0} {1} {2}\r\n{3} {4}" , Ulica , NumerDomu , NumerLokalu , KodPocztowy , Miasto ) ;
                else return string.Format ( "{0} {1}\r\n{2} {3}" , Ulica , NumerDomu , KodPocztowy , Miasto ) ;
            }
        }

        [NonPersistent]
        public string PelnyAdresWiersz
        {
            get
            {
                // Same choice as PelnyAdres, but on one line with ", " in place of the line break.
                if ( ! string.IsNullOrEmpty ( NumerLokalu ) ) return string.Format ( "{0} {1} {2}, {3} {4}" , Ulica , NumerDomu , NumerLokalu , KodPocztowy , Miasto ) ;
                else return string.Format ( "{0} {1}, {2} {3}" , Ulica , NumerDomu , KodPocztowy , Miasto ) ;
            }
        }

        public static Ustawienia_DaneStacji PobierzDane ()
        {
            // The collection and the fallback object both use XPO's default session; only the
            // first stored record is returned, and a new unsaved one is returned when none exists.
            using ( DevExpress.Xpo.XPCollection kol = new XPCollection ( typeof ( Ustawienia_DaneStacji ) ) )
            {
                if ( kol.Count > 0 ) return kol [ 0 ] as Ustawienia_DaneStacji ;
                return new Ustawienia_DaneStacji () ;
            }
        }
    }
}
