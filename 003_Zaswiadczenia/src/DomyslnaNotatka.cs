/*
 * A persistent XPO record holding the text of one default note. DomyslnaNotatka_Lista lists these
 * notes, adds, edits and deletes them.
 */
using DevExpress.Xpo;

namespace Zaswiadczenia
{
    /// <summary>
    /// Domyslna notatka wstawiana do zaswiadczenia
    /// </summary>
    public class DomyslnaNotatka : XPObject
    {
        public DomyslnaNotatka() { }

        public DomyslnaNotatka(Session session)
            : base(session)
        {
        }

        public override void AfterConstruction()
        {
            base.AfterConstruction();
        }

        /// <summary>
        /// Sets the stored column length of Tresc to 4000 characters.
        /// </summary>
        [Size(4000)]
        public string Tresc { get; set; }
    }
}
