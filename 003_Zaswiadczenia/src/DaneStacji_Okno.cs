/*
 * Lets the user edit the company stamp data and the certificate settings for printing and
 * numbering. When the form is shown it loads one UstawieniaPieczatki and one KonfiguracjaUstawien
 * through PobierzDane and copies their fields into the editors. On OK it calls PobierzDane again,
 * copies the editors back over the fields, and calls Save on each object, stamp first. Two further
 * buttons open separate modal dialogs for station data and for the active decision.
 */
using System;
using System.Windows.Forms;
using DevExpress.XtraEditors;

namespace Zaswiadczenia
{
    /// <summary>
    /// Ustawienia programu - dane firmy (pieczątka), wydruki i numeracja zaświadczeń
    /// </summary>
    public partial class DaneStacji_Okno : XtraForm
    {
        public DaneStacji_Okno()
        {
            InitializeComponent();
        }

        private void DaneStacji_Okno_Shown(object sender, EventArgs e)
        {
            UstawieniaPieczatki pieczatka = UstawieniaPieczatki.PobierzDane();

            nazwa.Text = pieczatka.Nazwa;
            ulica.Text = pieczatka.Ulica;
            numer_domu.Text = pieczatka.NumerDomu;
            lokal.Text = pieczatka.NumerLokalu;
            kod_pocztowy.Text = pieczatka.KodPocztowy;
            miasto.Text = pieczatka.Miasto;
            nip.Text = pieczatka.NIP;
            regon.Text = pieczatka.REGON;
            telefon.Text = pieczatka.Telefon;
            miejsce_dzialalnosci.Text = pieczatka.MiejsceProwadzeniaDzialanosci;
            miasto_oddzialu.Text = pieczatka.MiastoOddzialu;
            // Index 0 stands for StacjaDemontazu. Any other stored value selects index 1.
            rodzaj_dzialalnosci.SelectedIndex = pieczatka.RodzajDzialalnosci == (int)TypDzialalnosciStacji.StacjaDemontazu ? 0 : 1;

            KonfiguracjaUstawien konfiguracja = KonfiguracjaUstawien.PobierzDane();

            logo.Text = konfiguracja.LogoFirmy;
            wystawiajacy.Text = konfiguracja.Stacja_Wystawiajacy;
            seria_kompletnych.Text = konfiguracja.Stacja_SeriaNumeracjiKompletnych;
            seria_niekompletnych.Text = konfiguracja.Stacja_SeriaNumeracjiNiekompletnych;
            ilosc_wydrukow.Value = konfiguracja.Stacja_Zaswiadczenie_IloscWydrukow;
        }

        private void PrzyciskOK_Click(object sender, EventArgs e)
        {
            // The objects are fetched again here rather than kept from Shown, so fields this form
            // does not set keep whatever PobierzDane returns at click time.
            UstawieniaPieczatki pieczatka = UstawieniaPieczatki.PobierzDane();

            pieczatka.Nazwa = nazwa.Text;
            pieczatka.Ulica = ulica.Text;
            pieczatka.NumerDomu = numer_domu.Text;
            pieczatka.NumerLokalu = lokal.Text;
            pieczatka.KodPocztowy = kod_pocztowy.Text;
            pieczatka.Miasto = miasto.Text;
            pieczatka.NIP = nip.Text;
            pieczatka.REGON = regon.Text;
            pieczatka.Telefon = telefon.Text;
            pieczatka.MiejsceProwadzeniaDzialanosci = miejsce_dzialalnosci.Text;
            pieczatka.MiastoOddzialu = miasto_oddzialu.Text;
            // This reverses the mapping used in Shown. Index 0 gives StacjaDemontazu, and any
            // other index, including -1 when nothing is selected, gives PunktZbierania.
            pieczatka.RodzajDzialalnosci = rodzaj_dzialalnosci.SelectedIndex == 0 ? (int)TypDzialalnosciStacji.StacjaDemontazu : (int)TypDzialalnosciStacji.PunktZbierania;
            pieczatka.Save();

            KonfiguracjaUstawien konfiguracja = KonfiguracjaUstawien.PobierzDane();

            konfiguracja.LogoFirmy = logo.Text;
            konfiguracja.Stacja_Wystawiajacy = wystawiajacy.Text;
            konfiguracja.Stacja_SeriaNumeracjiKompletnych = seria_kompletnych.Text;
            konfiguracja.Stacja_SeriaNumeracjiNiekompletnych = seria_niekompletnych.Text;
            konfiguracja.Stacja_Zaswiadczenie_IloscWydrukow = (int)ilosc_wydrukow.Value;
            // The configuration is saved after the stamp. If this Save fails, the stamp changes
            // are already saved.
            konfiguracja.Save();
        }

        /// <summary>
        /// Only the chosen path is stored in the logo box; the image file is not read or copied
        /// here. Cancel leaves the previous text in place.
        /// </summary>
        private void PrzyciskLogo_Click(object sender, EventArgs e)
        {
            using (OpenFileDialog okno = new OpenFileDialog())
            {
                okno.Filter = "Obrazy (bmp, jpg, png, gif)|*.bmp;*.jpg;*.jpeg;*.png;*.gif";

                if (okno.ShowDialog() != DialogResult.OK)
                    return;

                logo.Text = okno.FileName;
            }
        }

        /// <summary>
        /// Nothing here reads the result of this dialog.
        /// </summary>
        private void PrzyciskDaneStacji_Click(object sender, EventArgs e)
        {
            using (UstawieniaDaneStacjiOkno okno = new UstawieniaDaneStacjiOkno())
            {
                okno.ShowDialog();
            }
        }

        private void PrzyciskDecyzja_Click(object sender, EventArgs e)
        {
            using (UstawieniaDaneStacjiDecyzjaOkno okno = new UstawieniaDaneStacjiDecyzjaOkno())
            {
                // The decision returned by PobierzAktywna is handed to the dialog as it is, before
                // the dialog is shown.
                okno.Decyzja = UstawieniaDaneStacjiDecyzja.PobierzAktywna();
                okno.ShowDialog();
            }
        }
    }
}
