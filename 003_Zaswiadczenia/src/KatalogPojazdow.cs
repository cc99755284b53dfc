/*
 * Shows DefinicjaPojazdu records in a read-only grid with an auto-filter row. As an MDI child it
 * hides the pick buttons. As a modal picker, the caller reads WybranyPojazd after OK.
 */
using System;
using System.Windows.Forms;
using DevExpress.XtraEditors;

namespace Zaswiadczenia
{
    /// <summary>
    /// Katalog pojazdów - lista definicji pojazdów (okno MDI albo okno wyboru)
    /// </summary>
    public partial class KatalogPojazdow : XtraForm
    {
        public KatalogPojazdow()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Returns null when the focused row is not a data row, for example the auto-filter row or
        /// an empty list.
        /// </summary>
        public DefinicjaPojazdu WybranyPojazd
        {
            get
            {
                if (!WidokListy.IsDataRow(WidokListy.FocusedRowHandle))
                {
                    return null;
                }
                else return (DefinicjaPojazdu)WidokListy.GetRow(WidokListy.FocusedRowHandle);
            }
        }

        private void KatalogPojazdow_Shown(object sender, EventArgs e)
        {
            if (IsMdiChild)
            {
                PrzyciskOK.Visible = false;
                PrzyciskAnuluj.Visible = false;
            }
        }

        private void PrzyciskOK_Click(object sender, EventArgs e)
        {
            if (WybranyPojazd == null)
            {
                XtraMessageBox.Show("Nie wybrano pojazdu", "Katalog pojazdów", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                // Resetting DialogResult to None keeps the form open instead of closing it with
                // OK.
                DialogResult = DialogResult.None;
            }
        }
    }
}
