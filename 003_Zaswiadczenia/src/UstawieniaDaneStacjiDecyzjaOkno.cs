/*
 * Edits one decision record and the address of its issuing body: the caller may set Decyzja before
 * showing the form; when shown, the record is reloaded and copied into the editors, and on Zapisz
 * the editor values are copied back and saved, with a new record created if none was set. Checking
 * Aktywna first clears that flag on each stored decision.
 */
using System;
using System.Windows.Forms;

using DevExpress.Xpo;
using DevExpress.XtraEditors;

namespace Zaswiadczenia
{
    /// <summary>
    /// Dane stacji - deyzja
    /// </summary>
    public partial class UstawieniaDaneStacjiDecyzjaOkno : XtraForm
    {
        /// <summary>
        /// Contructor - domyslny
        /// </summary>
        public UstawieniaDaneStacjiDecyzjaOkno()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Decyzja z bazy danych
        /// </summary>
        public UstawieniaDaneStacjiDecyzja Decyzja { get; set; }

        /// <summary>
        /// Po otwarciu okna - pobranie danych
        /// </summary>
        private void UstawieniaDaneStacjiDecyzjaOkno_Shown(object sender, EventArgs e)
        {
            // With no decision set, the editors keep their designer defaults, including an empty
            // issue date.
            if (Decyzja == null)
            {
                return;
            }
            // Re-reading the stored values means the editors show what the database holds, not
            // unsaved in-memory changes.
            Decyzja.Reload();

            aktywna.Checked = Decyzja.Aktywna;
            data_wydania.DateTime = Decyzja.DataWydania;
            rodzaj_decyzji.Text = Decyzja.RodzajDecyzji;
            numer_decyzji.Text = Decyzja.NumerDecyzji;

            nazwa.Text = Decyzja.Nazwa;
            ulica.Text = Decyzja.Ulica;
            lokal.Text = Decyzja.NumerLokalu;
            kod_pocztowy.Text = Decyzja.KodPocztowy;
            miasto.Text = Decyzja.Miasto;
        }

        /// <summary>
        /// Zapis danych
        /// </summary>
        private void PrzyciskOK_Click(object sender, EventArgs e)
        {
            // A record created here stays in Decyzja, so the caller can read it back after the
            // dialog closes.
            if (Decyzja == null)
            {
                Decyzja = new UstawieniaDaneStacjiDecyzja();
            }

            Decyzja.DataWydania = data_wydania.DateTime;
            Decyzja.RodzajDecyzji = rodzaj_decyzji.Text;
            Decyzja.NumerDecyzji = numer_decyzji.Text;

            Decyzja.Nazwa = nazwa.Text;
            Decyzja.Ulica = ulica.Text;
            Decyzja.NumerLokalu = lokal.Text;
            Decyzja.KodPocztowy = kod_pocztowy.Text;
            Decyzja.Miasto = miasto.Text;

            if (aktywna.Checked)
            {
                using (UnitOfWork uow = new UnitOfWork())
                {
                    using (XPCollection<UstawieniaDaneStacjiDecyzja> collection = new XPCollection<UstawieniaDaneStacjiDecyzja>())
                    {
                        // Each stored decision is set inactive and saved one by one.
                        foreach (UstawieniaDaneStacjiDecyzja rowDecyzja in collection)
                        {
                            rowDecyzja.Aktywna = false;
                            rowDecyzja.Save();
                        }
                    }

                    uow.CommitChanges();
                }
            }

            // Setting the flag after the loop keeps this record active even if the loop cleared
            // it.
            Decyzja.Aktywna = aktywna.Checked;
            Decyzja.Save();
        }
    }
}
