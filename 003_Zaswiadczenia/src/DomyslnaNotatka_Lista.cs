/*
 * Shows all DomyslnaNotatka records in a read-only grid bound to an XPCollection. The form works
 * either as an MDI child, with the pick buttons hidden, or as a modal picker whose caller reads
 * Notatka after OK. Adding or editing opens DomyslnaNotatka_Okno and reloads the list when that
 * dialog returns OK. Deleting asks for confirmation first.
 */
using System;
using System.Windows.Forms;
using DevExpress.XtraEditors;

namespace Zaswiadczenia
{
    /// <summary>
    /// Lista domyślnych notatek (okno MDI albo okno wyboru notatki)
    /// </summary>
    public partial class DomyslnaNotatka_Lista : XtraForm
    {
        public DomyslnaNotatka_Lista()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Reads the focused row on every call. It returns null when focus is not on a data row,
        /// for example when the grid is empty.
        /// </summary>
        public DomyslnaNotatka Notatka
        {
            get
            {
                if (!WidokListy.IsDataRow(WidokListy.FocusedRowHandle))
                {
                    return null;
                }
                else return (DomyslnaNotatka)WidokListy.GetRow(WidokListy.FocusedRowHandle);
            }
        }

        /// <summary>
        /// Reload fetches the collection again and RefreshData redraws the view, so changes saved
        /// through the dialogs or by Delete become visible.
        /// </summary>
        public void Odswiez()
        {
            Dane.Reload();
            WidokListy.RefreshData();
        }

        private void DomyslnaNotatka_Lista_Shown(object sender, EventArgs e)
        {
            // This is checked in Shown rather than in the constructor because the caller sets
            // MdiParent after the form is constructed.
            if (IsMdiChild)
            {
                PrzyciskOK.Visible = false;
                PrzyciskAnuluj.Visible = false;
            }
        }

        private void Przycisk_Dodaj_Click(object sender, EventArgs e)
        {
            using (var okno = new DomyslnaNotatka_Okno())
            {
                if (okno.ShowDialog() != DialogResult.OK) return;
                Odswiez();
            }
        }

        private void Przycisk_Modyfikuj_Click(object sender, EventArgs e)
        {
            if (Notatka == null) return;

            // The focused object itself is passed, so the dialog works on that same instance.
            using (var okno = new DomyslnaNotatka_Okno { Notatka = Notatka })
            {
                if (okno.ShowDialog() != DialogResult.OK) return;
                Odswiez();
            }
        }

        private void Przycisk_Usun_Click(object sender, EventArgs e)
        {
            if (Notatka == null) return;

            if (XtraMessageBox.Show("Czy na pewno chcesz usunąć wybraną notatkę?", "Notatki", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes) return;
            Notatka.Delete();
            Odswiez();
        }

        private void PrzyciskOK_Click(object sender, EventArgs e)
        {
            if (Notatka == null)
            {
                XtraMessageBox.Show("Nie wybrano notatki", "Notatki", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                // Resetting DialogResult to None cancels the close that the button's
                // DialogResult.OK would trigger, so the picker stays open.
                DialogResult = DialogResult.None;
            }
        }
    }
}
