/*
 * Shows vehicle intake documents (PrzyjeciePojazdu) in a banded grid bound to the XPCollection
 * Dane, and handles the toolbar commands. Adding a document goes through PrzyjeciePojazdu_Okno and
 * deleting goes through the default XPO session; both then reload the whole list via Odswiez.
 * Opening a document refreshes only the focused row. The remaining commands write the rows to a
 * semicolon-separated file or print the grid with a stamp header.
 */
using System;
using System.Windows.Forms;
using DevExpress.XtraEditors;

namespace Zaswiadczenia
{
	public partial class PrzyjeciePojazdu_Lista_Okno : XtraForm
	{
		public PrzyjeciePojazdu_Lista_Okno()
		{
			InitializeComponent();
        }

        #region Funkcje
        /// <summary>
        /// Reloads the collection from the data store first, then refreshes the view so the grid
        /// shows the reloaded objects.
        /// </summary>
        public void Odswiez()
        {
            Dane.Reload();
            WidokListy.RefreshData();
        }
        #endregion

        #region Obsługa zdarzeń

        private void Przycisk_Odswiez_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            Odswiez();
        }

        private void Przycisk_Dodaj_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // In demo mode a separate collection counts all stored documents; when exactly five
            // exist, the message is shown and no dialog opens.
            if (Moduly.TrybDemo)
            {
                using (var listaDokumentow = new DevExpress.Xpo.XPCollection(typeof(Zaswiadczenia.PrzyjeciePojazdu)))
                    if (listaDokumentow.Count == 5)
                    {
                        DevExpress.XtraEditors.XtraMessageBox.Show("W wersji demonstracyjnej nie możesz wystawić więcej zaświadczeń!\nAby zakupić wersję pełną odwiedź naszą stronę:\nhttp://www.producent.example.", "Zaświadczenia", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                        return;
                    }
            }

            using (var okno = new Zaswiadczenia.PrzyjeciePojazdu_Okno())
            {
                // Cancelling the dialog leaves the list as it was; only OK triggers a full reload.
                if (okno.ShowDialog() != DialogResult.OK) return;
                Odswiez();
            }
        }


        private void Przycisk_Usun_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Group rows and the auto-filter row are not data rows, so the handler stops when one
            // of them has focus.
            if (!WidokListy.IsDataRow(WidokListy.FocusedRowHandle)) return;

            if (DevExpress.XtraEditors.XtraMessageBox.Show("Czy na pewno chcesz usunać wybrane zaświadczenie?", "Zaświadczenia", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes) return;
            DevExpress.Xpo.XpoDefault.Session.Delete((PrzyjeciePojazdu)WidokListy.GetRow(WidokListy.FocusedRowHandle));
            Odswiez();
        }

        private void Przycisk_Modyfikuj_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (!WidokListy.IsDataRow(WidokListy.FocusedRowHandle)) return;

            using (var okno = new Zaswiadczenia.PrzyjeciePojazdu_Okno { Dokument = (PrzyjeciePojazdu)WidokListy.GetRow(WidokListy.FocusedRowHandle) })
            {
                if (okno.ShowDialog() != DialogResult.OK) return;

                // Reloading the edited object and then redrawing the focused row shows the saved
                // values without reloading the whole collection.
                okno.Dokument.Reload();
                WidokListy.RefreshRow(WidokListy.FocusedRowHandle);
            }
        }

        private void WidokListy_DoubleClick(object sender, EventArgs e)
        {
            // Null arguments work here because the handler reads neither of them.
            Przycisk_Modyfikuj_ItemClick(null, null);
        }

        private void Przycisk_EksportEkoluk_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            using (var Okno = new SaveFileDialog { Filter = "Pliki CSV|*.csv" })
            {
                if (Okno.ShowDialog() != DialogResult.OK) return;

                System.IO.TextWriter writer = System.IO.File.CreateText(Okno.FileName);

                // Each row becomes one line of nine semicolon-separated fields. Kompletny is
                // written as K only when it is true, so false and null both give N.
                for (int i = 0; i < WidokListy.RowCount; i++)
                {
                    PrzyjeciePojazdu przyjecie = (PrzyjeciePojazdu)WidokListy.GetRow(i);

                    string kompletny = "";
                    if (przyjecie.Kompletny == true) kompletny = "K";
                    else kompletny = "N";

                    writer.WriteLine("{0};{1};{2};{3};{4};{5};{6};{7};{8}", przyjecie.Numer, przyjecie.DataWystawienia, przyjecie.Marka, przyjecie.RokProdukcji, przyjecie.Typ, przyjecie.Model, kompletny, przyjecie.MasaPojazdu, przyjecie.MasaWlasna);
                }

                writer.Close();
            }
        }

        private void PrzyciskDrukuj_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            var napis = "";
            // The unit of work stays open only while the stamp settings are read; the print header
            // is the name and full address on two lines.
            using (new DevExpress.Xpo.UnitOfWork())
            {
                UstawieniaPieczatki ustawieniaPieczatki = UstawieniaPieczatki.PobierzDane();
                napis = ustawieniaPieczatki.Nazwa + "\r\n" + ustawieniaPieczatki.PelnyAdres;
            }

            Drukowanie.DrukujListe_Poziomo(true, this.Lista, this.Text, napis);
        }

        private void WidokListy_CustomColumnSort(object sender, DevExpress.XtraGrid.Views.Base.CustomColumnSortEventArgs e)
        {
            // When either value is null or is not a string, the event stays unhandled and the
            // grid's default comparison applies.
            if (e.Value1 == null || e.Value2 == null) return;
            if (e.Value1.GetType() != typeof(string)) return;

            e.Handled = true;
            // Otherwise the order comes from StringLogicalComparer. The Numer column uses this
            // custom sort and starts sorted descending.
            e.Result = Allemex.Dodatki.StringLogicalComparer.Compare(e.Value1.ToString(), e.Value2.ToString());
        }
        #endregion
	}
}
