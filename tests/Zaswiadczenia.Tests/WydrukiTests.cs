// Printouts of 003: "Zapisz i drukuj" in the certificate window saves the certificate and
// prints its copies (the printer stand-in writes them to standard output); "Drukuj listę" in the list
// window previews the certificate list (a plain window, not modal).
using System;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using DevExpress.Xpo;
using DevExpress.Xpo.DB;
using Xunit;

namespace Zaswiadczenia.Tests
{
    /// <summary>
    /// Shares the "XPO" collection with the other window tests, because both replace the global
    /// XpoDefault.DataLayer and must not run at the same time.
    /// </summary>
    [Collection("XPO")]
    public class WydrukiTests
    {
        public WydrukiTests()
        {
            string plik = Path.Combine(Path.GetTempPath(), "wydruki-" + Guid.NewGuid().ToString("N") + ".ddb");
            // Each test gets its own new SQLite file with the schema created, so the list test
            // sees only the certificates it saved itself.
            XpoDefault.DataLayer = XpoDefault.GetDataLayer(SQLiteConnectionProvider.GetConnectionString(plik), AutoCreateOption.DatabaseAndSchema);
            // In demo mode every printout carries "WERSJA DEMONSTRACYJNA", and both tests below
            // assert on that text.
            Moduly.TrybDemo = true;
        }

        // Fills the certificate window and presses "Zapisz i drukuj"; returns the saved certificate and what was printed.
        static Tuple<PrzyjeciePojazdu, string> ZapiszIDrukuj(bool kompletny, string rejestracja, string vin, string wlasciciel)
        {
            using (var okno = new PrzyjeciePojazdu_Okno())
            {
                Okno.Wywolaj(okno, "PrzyjeciePojazdu_Okno_Shown", null, EventArgs.Empty);
                Okno.Pole<DevExpress.XtraEditors.CheckEdit>(okno, "kompletny").Checked = kompletny;
                Okno.Pole<DevExpress.XtraEditors.TextEdit>(okno, "numer_rejestracyjny").Text = rejestracja;
                Okno.Pole<DevExpress.XtraEditors.TextEdit>(okno, "numer_vin").Text = vin;
                Okno.Pole<DevExpress.XtraEditors.TextEdit>(okno, "wlasciciel_nazwa").Text = wlasciciel;
                Okno.Pole<DevExpress.XtraEditors.CalcEdit>(okno, "pojazd_masa_biezaca").Value = 1250m;
                var wydruk = new StringWriter();
                TextWriter konsola = Console.Out;
                // Whatever the print handler writes to standard output goes into this
                // StringWriter. The original writer is restored in finally even if the handler
                // throws, so later tests write to the real console.
                Console.SetOut(wydruk);
                try { Okno.Wywolaj(okno, "PrzyciskZapiszDrukuj_Click", null, EventArgs.Empty); }
                finally { Console.SetOut(konsola); }
                // Dokument is read before the window is disposed, and the test expects it to hold
                // the certificate just saved.
                return Tuple.Create(okno.Dokument, wydruk.ToString());
            }
        }

        [Theory]
        [InlineData(true)]
        [InlineData(false)]
        public void ZaswiadczenieZapisanegoPojazduDrukujeSieWKopiachZJegoDanymi(bool kompletny)
        {
            var wynik = ZapiszIDrukuj(kompletny, "WE 4711K", "ZFA16900000123456", "Jan Kowalski");
            PrzyjeciePojazdu dokument = wynik.Item1;
            string wydruk = wynik.Item2;

            Assert.False(string.IsNullOrEmpty(dokument.Numer));
            // An incomplete vehicle is expected to be saved with waste code "16 01 06". The
            // complete case puts no constraint on the code.
            if (!kompletny)
                Assert.Equal("16 01 06", dokument.KodOdpadu);
            Assert.Contains(kompletny ? "ZAŚWIADCZENIE O DEMONTAŻU POJAZDU" : "ZAŚWIADCZENIE O PRZYJĘCIU NIEKOMPLETNEGO POJAZDU", wydruk);
            // Mass 1250 is expected as 1.25 with three decimals. Formatting it here with the
            // current culture gives "1.250" in en-US or "1,250" in pl-PL, so the check holds in
            // either culture.
            foreach (string tekst in new[] { dokument.Numer, "WE 4711K", "Jan Kowalski", string.Format("{0:n3}", 1.25m), "WERSJA DEMONSTRACYJNA" })
                Assert.Contains(tekst, wydruk);
            // Three copies by default, the VIN once in each.
            Assert.Equal(3, Regex.Matches(wydruk, "ZFA16900000123456").Count);
        }

        [Fact]
        public void ListaZaswiadczenDrukujeKazdeZaswiadczenie()
        {
            // Distinct registrations let the test confirm that every saved certificate appears in
            // the printed list.
            string[] rejestracje = { "KR 1001A", "KR 1002B", "KR 1003C" };
            foreach (string rejestracja in rejestracje)
                ZapiszIDrukuj(true, rejestracja, "VIN-" + rejestracja, "Anna Nowak");

            using (var lista = new PrzyjeciePojazdu_Lista_Okno())
            {
                lista.Show();
                // The handler is passed a null sender and null event arguments.
                Okno.Wywolaj(lista, "PrzyciskDrukuj_ItemClick", null, null);
                // The preview opens as a non-modal form, so it is taken as the most recently
                // opened entry in Application.OpenForms.
                Form podglad = Application.OpenForms.Cast<Form>().Last();
                try
                {
                    // Single throws if the preview has no TextBox or more than one, so the test
                    // also fails on a changed preview layout.
                    string wydruk = podglad.Controls.OfType<TextBox>().Single().Text;
                    Assert.Contains("Lista zaświadczeń", wydruk);
                    Assert.Contains("WERSJA DEMONSTRACYJNA", wydruk);
                    foreach (string rejestracja in rejestracje)
                        Assert.Contains(rejestracja, wydruk);
                }
                finally { podglad.Close(); }
            }
        }
    }
}
