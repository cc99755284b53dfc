/*
 * Fills the about window's labels: the version from Moduly.Wersja, then either a demo notice when
 * Klucz is null or the key's company, name, address, serial number and expiry date. Klucz is read
 * only in OknoInformacje_Shown, so it has to be assigned before that handler runs.
 */
using System;
using Allemex.KluczLicencyjny;
using DevExpress.XtraEditors;

namespace Zaswiadczenia
{
    /// <summary>
    /// O programie - wersja i dane klucza licencyjnego
    /// </summary>
    public partial class OknoInformacje : XtraForm
    {
        public OknoInformacje()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Klucz licencyjny (tylko w wersji pełnej)
        /// </summary>
        public KluczLicencyjny Klucz { get; set; }

        private void OknoInformacje_Shown(object sender, EventArgs e)
        {
            wersja.Text = "Wersja: " + Moduly.Wersja;

            if (Klucz == null)
            {
                licencja.Text = "Wersja demonstracyjna";
                return;
            }

            licencja.Text = String.Format("Licencja dla: {0}\r\n{1}\r\n{2}\r\nNumer seryjny: {3}\r\nData wygaśnięcia: {4}",
                Klucz.NazwaFirmy, Klucz.Nazwisko, Klucz.Adres, Klucz.NumerSeryjny, Klucz.DataWygasniecia);
        }
    }
}
