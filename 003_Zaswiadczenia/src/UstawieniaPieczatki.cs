/*
 * Persistent XPO record of the company data used on stamps, such as address, tax numbers,
 * representatives and activity flags. PobierzDane supplies the instance callers work with. It is
 * the first stored record, or a fresh unsaved one when the table is empty. Two computed properties
 * build printable addresses from the stored parts without being stored themselves.
 */
using System;
using DevExpress.Xpo;

namespace Zaswiadczenia
{
    public class UstawieniaPieczatki : XPObject
    {
        public UstawieniaPieczatki()
        { }

        public UstawieniaPieczatki(Session session)
            : base(session)
        { }

        public override void AfterConstruction()
        {
            base.AfterConstruction();
        }

        #region publiczne Własciwosci

        public string NumerPKD { get; set; }
        public bool Wytwarzanie { get; set; }
        public bool Zbieranie { get; set; }
        public bool Odzysk { get; set; }
        public bool Unieszkodliwianie { get; set; }
        public string Nazwa { get; set; }
        public string Ulica { get; set; }
        public string NumerLokalu { get; set; }
        public string Miasto { get; set; }
        public string AdresEmail { get; set; }
        public string StronaWWW { get; set; }
        public string KodPocztowy { get; set; }
        public string NIP { get; set; }
        public string REGON { get; set; }
        public string Telefon { get; set; }
        public string TelefonLokalny { get; set; }
        public string NumerRejestrowy { get; set; }
        public string Fax { get; set; }
        public string NazwaOddzialu { get; set; }
        public string Wojewodztwo { get; set; }
        public string Powiat { get; set; }
        public string NumerDomu { get; set; }
        public string Gmina { get; set; }
        public string Poczta { get; set; }
        public int TypFirmy { get; set; }
        public string Reprezent1_Imie { get; set; }
        public string Reprezent1_Nazwisko { get; set; }
        public string Reprezent2_Imie { get; set; }
        public string Reprezent2_Nazwisko { get; set; }
        public string UrzadSkarbowy { get; set; }
        public string MiastoOddzialu { get; set; }
        public string KodPocztowyOddzialu { get; set; }
        public string MiejsceProwadzeniaDzialanosci { get; set; }
        public DateTime DataRozpoczecia { get; set; }
        public string PCC3PelnaNazwa { get; set; }
        public string PCC3SkroconaNazwa { get; set; }
        public int RodzajDzialalnosci { get; set; }

        /// <summary>
        /// Two-line address joined with CRLF, with the unit number after the house number only when
        /// it is non-empty. For example, Lipowa, 5, 2, 00-001, Warszawa gives "Lipowa 5 2\r\n00-001
        /// Warszawa", and without a unit it gives "Lipowa 5\r\n00-001 Warszawa". Null parts format
        /// as empty text, so their spaces remain.
        /// </summary>
        [NonPersistent]
        public string PelnyAdres
        {
            get
            {
                if (!String.IsNullOrEmpty(NumerLokalu))
                    return String.Format("{0} {1} {2}\r\n{3} {4}", Ulica, NumerDomu,
                                         NumerLokalu, KodPocztowy, Miasto);
                return String.Format("{0} {1}\r\n{2} {3}", Ulica, NumerDomu, KodPocztowy, Miasto);
            }
        }

        /// <summary>
        /// Same parts and unit rule as PelnyAdres, but on one line with ", " in place of the line
        /// break, e.g. "Lipowa 5, 00-001 Warszawa".
        /// </summary>
        [NonPersistent]
        public string PelnyAdresWiersz
        {
            get
            {
                if (!String.IsNullOrEmpty(NumerLokalu))
                    return String.Format("{0} {1} {2}, {3} {4}", Ulica, NumerDomu,
                                         NumerLokalu, KodPocztowy, Miasto);
                return String.Format("{0} {1}, {2} {3}", Ulica, NumerDomu, KodPocztowy, Miasto);
            }
        }

        #endregion

        /// <summary>
        /// Only the first object the collection yields is used, and no sort order is set. The
        /// collection is disposed on return, but the returned object is kept. On an empty table the
        /// new object is built without an explicit session and is not saved here, so a caller has
        /// to save it to persist it.
        /// </summary>
        public static UstawieniaPieczatki PobierzDane()
        {
            using (var xpc = new XPCollection(typeof (UstawieniaPieczatki)))
            {
                if (xpc.Count > 0)
                    return (UstawieniaPieczatki) xpc[0];

                return new UstawieniaPieczatki();
            }
        }
    }
}
