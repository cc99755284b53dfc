/*
 * Shows a dialog that sends an error report, or a question when Info is set, through the
 * WyslijZgloszenie service. The caller sets Info, Blad, Klasa and OpisBledu before showing it. On
 * Shown the form either hides the error group or copies Blad and Klasa into its labels. The send
 * button calls Wyslij, which disposes the service after its single call.
 */
using System;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using Zaswiadczenia.pl.allemex.zgloszenie;

namespace Allemex.Dodatki
{
    /// <summary>
    /// Okno błędu (albo pytania, gdy Info = true) wysyłanego do producenta przez WyslijZgloszenie
    /// </summary>
    public partial class OknoBledu : XtraForm
    {
        public OknoBledu()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Pytanie do producenta zamiast zgłoszenia błędu
        /// </summary>
        public bool Info { get; set; }
        public string Blad { get; set; }
        public string Klasa { get; set; }
        public string OpisBledu { get; set; }

        private void OknoBledu_Shown(object sender, EventArgs e)
        {
            if (Info)
            {
                Text = "Wyślij do nas pytanie";
                grupaBlad.Visible = false;
                // The form height is reduced by the hidden group's height so no empty band is left
                // in its place.
                Height -= grupaBlad.Height;
                return;
            }
            blad.Text = Blad;
            klasa.Text = Klasa;
        }

        /// <summary>
        /// Wysłanie zgłoszenia z adresem e-mail i komentarzem klienta
        /// </summary>
        private void Wyslij()
        {
            using (WyslijZgloszenie serwis = new WyslijZgloszenie())
            {
                // For a question, the fixed word Pytanie goes in place of Klasa. The product name
                // carries the module version.
                serwis.WyslijProblem("StacjaDemontazu.Zaswiadczenia " + Zaswiadczenia.Moduly.Wersja,
                    Info ? "Pytanie" : Klasa, Blad, OpisBledu, email.Text, komentarz.Text);
            }
        }

        private void PrzyciskWyslij_Click(object sender, EventArgs e)
        {
            try
            {
                Wyslij();
            }
            catch (Exception ex)
            {
                XtraMessageBox.Show("Nie udało się wysłać zgłoszenia:\n" + ex.Message, "Zgłoszenie", MessageBoxButtons.OK, MessageBoxIcon.Error);
                // Resetting DialogResult after a failed send keeps a modal form open so the user
                // can retry.
                DialogResult = DialogResult.None;
                return;
            }
            XtraMessageBox.Show("Zgłoszenie zostało wysłane. Dziękujemy.", "Zgłoszenie", MessageBoxButtons.OK, MessageBoxIcon.Information);
        }
    }
}
