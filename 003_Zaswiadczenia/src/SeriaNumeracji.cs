using DevExpress.Xpo;
using DevExpress.Data.Filtering;

namespace Zaswiadczenia
{
    /// <summary>
    /// Ostatni numer nadany w serii numeracji (maska po podstawieniu roku i miesiaca)
    /// </summary>
    public class SeriaNumeracji : XPObject
    {
        public SeriaNumeracji() { }

        public SeriaNumeracji(Session session)
            : base(session)
        {
        }

        public override void AfterConstruction()
        {
            base.AfterConstruction();
        }

        [Size(255)]
        public string Seria { get; set; }
        public int OstatniNumer { get; set; }

        /// <summary>
        /// Kolejny numer w serii (1 dla nowej serii); zapisany w bazie danych
        /// </summary>
        public static int GetNextUniqueValue(string seria)
        {
            using (var xpc = new XPCollection(typeof(SeriaNumeracji), CriteriaOperator.Parse("Seria = ?", seria)))
            {
                SeriaNumeracji s = xpc.Count > 0 ? (SeriaNumeracji)xpc[0] : new SeriaNumeracji { Seria = seria };
                s.OstatniNumer++;
                s.Save();
                return s.OstatniNumer;
            }
        }
    }
}
