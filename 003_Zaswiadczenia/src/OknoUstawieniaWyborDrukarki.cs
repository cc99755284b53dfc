/*
 * Chooses the printer for printouts. The Shown handler fills the combo with the installed printer
 * names and shows the saved NazwaDrukarki. The Zapisz click stores the combo's text back in the
 * user settings.
 */
using System;
using System.Drawing.Printing;
using DevExpress.XtraEditors;

namespace Zaswiadczenia
{
    /// <summary>
    /// Wybór drukarki dla wydruków zaświadczeń
    /// </summary>
    public partial class OknoUstawieniaWyborDrukarki : XtraForm
    {
        public OknoUstawieniaWyborDrukarki()
        {
            InitializeComponent();
        }

        private void OknoUstawieniaWyborDrukarki_Shown(object sender, EventArgs e)
        {
            foreach (string nazwa in PrinterSettings.InstalledPrinters)
            {
                drukarka.Properties.Items.Add(nazwa);
            }
            drukarka.Text = Properties.Settings.Default.NazwaDrukarki;
        }

        private void PrzyciskOK_Click(object sender, EventArgs e)
        {
            // Zapisz also closes the form with DialogResult.OK, while Anuluj closes it without
            // touching the saved setting.
            Properties.Settings.Default.NazwaDrukarki = drukarka.Text;
            Properties.Settings.Default.Save();
        }
    }
}
