/*
 * Edits the dismantling station's contact details held by Ustawienia_DaneStacji. When the form is
 * shown, its current values are copied into the text boxes. Clicking Zapisz copies them back and
 * calls Save, and the button's OK dialog result then closes the form.
 */
using System;
using System.Windows.Forms;

namespace Zaswiadczenia
{
    public partial class UstawieniaDaneStacjiOkno : DevExpress.XtraEditors.XtraForm
    {
        public UstawieniaDaneStacjiOkno()
        {
            InitializeComponent();
        }

        private void UstawieniaDaneStacjiOkno_Shown(object sender, EventArgs e)
        {
            var ustawienia = Ustawienia_DaneStacji.PobierzDane();

            nazwa.Text = ustawienia.Nazwa;
            ulica.Text = ustawienia.Ulica;
            lokal.Text = ustawienia.NumerLokalu;
            NumerDomu.Text = ustawienia.NumerDomu;
            kod_pocztowy.Text = ustawienia.KodPocztowy;
            miasto.Text = ustawienia.Miasto;
            nip.Text = ustawienia.NIP;
            regon.Text = ustawienia.REGON;
        }

        private void PrzyciskOK_Click(object sender, EventArgs e)
        {
            // The settings object is fetched again here rather than kept from the Shown handler,
            // so no state is held between the two events and only the text boxes carry the edits.
            var ustawienia = Ustawienia_DaneStacji.PobierzDane();

            ustawienia.Nazwa = nazwa.Text;
            ustawienia.Ulica = ulica.Text;
            ustawienia.NumerLokalu = lokal.Text;
            ustawienia.NumerDomu = NumerDomu.Text;
            ustawienia.KodPocztowy = kod_pocztowy.Text;
            ustawienia.Miasto = miasto.Text;
            ustawienia.NIP = nip.Text;
            ustawienia.REGON = regon.Text;

            ustawienia.Save();
        }
    }
}
