/*
 * Persists application settings as an XPO object: company logo, issuer, printout count and two
 * numbering series with their next numbers. PobierzDane loads every stored record and hands back
 * the first one. If the table is empty, it returns a fresh in-memory instance instead, so callers
 * always get an object but may get defaults.
 */
using System;
using DevExpress.Xpo;

namespace Zaswiadczenia
{
    public class KonfiguracjaUstawien : XPObject
    {
        public KonfiguracjaUstawien() { }

        public KonfiguracjaUstawien(Session session)
            : base(session)
        {
        }

        public override void AfterConstruction()
        {
            base.AfterConstruction();
        }

        /// <summary>
        /// Stored in a column sized to 512 characters, wider than the 255 allowed for the issuer
        /// below.
        /// </summary>
        [Size(512)]
        public String LogoFirmy { get; set; }

        public static KonfiguracjaUstawien PobierzDane()
        {
            using (XPCollection konfiguracja = new XPCollection(typeof(KonfiguracjaUstawien)))
            {
                if (konfiguracja.Count > 0)
                {
                    // Which record comes first depends on the order the collection loads them, so
                    // only a single stored record gives a predictable result.
                    KonfiguracjaUstawien instancje = (KonfiguracjaUstawien)konfiguracja[0];
                    return instancje;
                }
                else
                {
                    // This instance is never saved here, so its ints are zero and its strings null
                    // until the caller fills and saves it.
                    KonfiguracjaUstawien instancje = new KonfiguracjaUstawien();
                    return instancje;
                }
            }
        }

        #region Ustawienia

        [Size(255)]
        public String Stacja_Wystawiajacy { get; set; }
        public int Stacja_Zaswiadczenie_IloscWydrukow { get; set; }
        public String Stacja_SeriaNumeracjiKompletnych { get; set; }
        public String Stacja_SeriaNumeracjiNiekompletnych { get; set; }
        /// <summary>
        /// The next number to use in the complete and incomplete series respectively.
        /// </summary>
        public int Stacja_SeriaNumeracjiKompletnych_KolejnyNumer { get; set; }
        public int Stacja_SeriaNumeracjiNiekompletnych_KolejnyNumer { get; set; }

        #endregion

    }
}
