/*
 * Dialog for editing the text of a DomyslnaNotatka: the Shown handler loads the assigned note's
 * text into the memo, and the Zapisz button writes the memo back and saves the note.
 */
using System;
using System.Windows.Forms;
using DevExpress.Xpo;

namespace Zaswiadczenia
{
    public partial class DomyslnaNotatka_Okno : DevExpress.XtraEditors.XtraForm
    {
        public DomyslnaNotatka_Okno()
        {
            InitializeComponent();
        }

        public DomyslnaNotatka Notatka { get; set; }

        private void PrzyciskOK_Click(object sender, EventArgs e)
        {
            // With no note assigned, a new one is created here and stays in Notatka after saving.
            if (Notatka == null)
                Notatka = new DomyslnaNotatka();

            Notatka.Tresc = Tresc.Text;

            Notatka.Save();
        }

        private void DomyslnaNotatka_Okno_Shown(object sender, EventArgs e)
        {
            if (Notatka == null) return;
            Tresc.Text = Notatka.Tresc;
        }
    }
}
