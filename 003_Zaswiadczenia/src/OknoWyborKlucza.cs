/*
 * Stores the path of a licence key file. The Shown handler loads the saved Licencja_AktywnyKlucz
 * into the text box, the ... button can replace it with a .dkf file picked in an open-file dialog,
 * and Zapisz saves the box's text as typed. No key is read or checked here.
 */
using System;
using System.Windows.Forms;
using DevExpress.XtraEditors;

namespace Zaswiadczenia
{
    /// <summary>
    /// Wybór pliku klucza licencyjnego (*.dkf); klucz jest odczytywany przy następnym uruchomieniu
    /// </summary>
    public partial class OknoWyborKlucza : XtraForm
    {
        public OknoWyborKlucza()
        {
            InitializeComponent();
        }

        private void OknoWyborKlucza_Shown(object sender, EventArgs e)
        {
            sciezka.Text = Properties.Settings.Default.Licencja_AktywnyKlucz;
        }

        private void PrzyciskWybierz_Click(object sender, EventArgs e)
        {
            using (OpenFileDialog okno = new OpenFileDialog())
            {
                okno.Filter = "Klucze licencyjne (dkf)|*.dkf";

                // Cancelling the dialog keeps the path already in the box.
                if (okno.ShowDialog() != DialogResult.OK)
                    return;

                sciezka.Text = okno.FileName;
            }
        }

        private void PrzyciskOK_Click(object sender, EventArgs e)
        {
            Properties.Settings.Default.Licencja_AktywnyKlucz = sciezka.Text;
            Properties.Settings.Default.Save();
        }
    }
}
