// Jobs carried by 003's windows, driven through the windows' own handlers on windows
// that are created but never shown modally.
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Reflection;
using DevExpress.Xpo;
using DevExpress.Xpo.DB;
using Xunit;
using Zaswiadczenia;
using Ustawienia = Zaswiadczenia.Properties.Settings;

namespace Zaswiadczenia.Tests
{
    /// <summary>
    /// Classes in the same xUnit collection never run in parallel. Both test classes here replace
    /// the process-wide XpoDefault.DataLayer, so sharing the "XPO" collection keeps one class from
    /// swapping the database under another class's running test.
    /// </summary>
    [Collection("XPO")]
    public class OknaTests
    {
        /// <summary>
        /// xUnit builds a new instance for each test, so each test gets its own uniquely named
        /// SQLite file in the temp folder and starts with an empty database.
        /// </summary>
        readonly string plik = Path.Combine(Path.GetTempPath(), "okna-" + Guid.NewGuid().ToString("N") + ".ddb");

        /// <summary>
        /// Runs before every test, so no data saved by one test is visible to another.
        /// </summary>
        public OknaTests()
        {
            OtworzBaze();
        }

        /// <summary>
        /// Binds the default XPO data layer to this test's file and creates the database and schema
        /// if they are missing. Tests call it again after a window saves, so the read-back goes
        /// through a data layer bound afresh to the same file.
        /// </summary>
        void OtworzBaze()
        {
            XpoDefault.DataLayer = XpoDefault.GetDataLayer(SQLiteConnectionProvider.GetConnectionString(plik), AutoCreateOption.DatabaseAndSchema);
        }

        [Fact]
        public void NotatkaDodanaJestDoWyboruNaLiscie()
        {
            // The editor is disposed before the list is built, so the list window is constructed
            // only after the OK handler has run.
            using (var edytor = new DomyslnaNotatka_Okno())
            {
                Okno.Pole<DevExpress.XtraEditors.MemoEdit>(edytor, "Tresc").Text = "Pojazd bez akumulatora";
                // The forms are never shown, so handlers are invoked with a null sender and
                // EventArgs.Empty, as an EventHandler would be called on a click.
                Okno.Wywolaj(edytor, "PrzyciskOK_Click", null, EventArgs.Empty);
            }
            using (var lista = new DomyslnaNotatka_Lista())
            {
                // The database is fresh and holds only the note saved above, so focusing row
                // handle 0 selects it, and the test expects Notatka to follow the focused row.
                Okno.Pole<DevExpress.XtraGrid.Views.Grid.GridView>(lista, "WidokListy").FocusedRowHandle = 0;
                Assert.Equal("Pojazd bez akumulatora", lista.Notatka.Tresc);
            }
        }

        [Fact]
        public void PojazdZZaswiadczeniaJestDoWyboruWKatalogu()
        {
            using (var okno = new PrzyjeciePojazdu_Okno())
            {
                // The Shown handler is invoked by hand because the window is never displayed. It
                // runs before the fields are typed into, just as it would on display.
                Okno.Wywolaj(okno, "PrzyjeciePojazdu_Okno_Shown", null, EventArgs.Empty);
                Okno.Pole<DevExpress.XtraEditors.TextEdit>(okno, "pojazd_marka").Text = "Fiat";
                Okno.Pole<DevExpress.XtraEditors.TextEdit>(okno, "pojazd_model").Text = "Panda";
                Okno.Pole<DevExpress.XtraEditors.TextEdit>(okno, "pojazd_typ").Text = "169";
                Okno.Pole<DevExpress.XtraEditors.TextEdit>(okno, "pojazd_kategoria").Text = "M1";
                Okno.Pole<DevExpress.XtraEditors.CalcEdit>(okno, "pojazd_masa_wlasna").Value = 860m;
                Okno.Wywolaj(okno, "PrzyciskOK_Click", null, EventArgs.Empty);
            }
            using (var katalog = new KatalogPojazdow())
            {
                Okno.Pole<DevExpress.XtraGrid.Views.Grid.GridView>(katalog, "WidokListy").FocusedRowHandle = 0;
                DefinicjaPojazdu pojazd = katalog.WybranyPojazd;
                // Assert.Equal on object arrays compares the boxed elements one by one. MasaWlasna
                // must therefore be a decimal equal to 860m, because an int or double 860 would
                // not be equal.
                Assert.Equal(new object[] { "Fiat", "Panda", "169", "M1", 860m },
                    new object[] { pojazd.Marka, pojazd.Model, pojazd.Typ, pojazd.Kategoria, pojazd.MasaWlasna });
            }
        }

        [Fact]
        public void EdycjaZaswiadczeniaZachowujeKodOdpadu()
        {
            // The certificate is saved with a waste code before the window opens. The window then
            // edits only the registration number, and the assert checks that the code saved
            // earlier comes back unchanged.
            var dokument = new PrzyjeciePojazdu { Kompletny = true, DataWystawienia = new DateTime(2026, 3, 5), KodOdpadu = "16 01 04*", RodzajOdpadu = "Zużyte lub nie nadające się do użytkowania pojazdy" };
            dokument.Save();
            using (var okno = new PrzyjeciePojazdu_Okno { Dokument = dokument })
            {
                Okno.Wywolaj(okno, "PrzyjeciePojazdu_Okno_Shown", null, EventArgs.Empty);
                Okno.Pole<DevExpress.XtraEditors.TextEdit>(okno, "numer_rejestracyjny").Text = "WE 4711K";
                Okno.Wywolaj(okno, "PrzyciskOK_Click", null, EventArgs.Empty);
            }
            OtworzBaze();
            // Fetches the certificate by the Oid assigned on the first save, so the read-back is
            // the edited record and not a new one.
            var zapisany = (PrzyjeciePojazdu)XpoDefault.Session.GetObjectByKey(typeof(PrzyjeciePojazdu), dokument.Oid);
            Assert.Equal(new[] { "WE 4711K", "16 01 04*" }, new[] { zapisany.NumerRejestracyjny, zapisany.KodOdpadu });
        }

        [Fact]
        public void ListaZaswiadczenPokazujeNumeryWPorzadkuNaturalnym()
        {
            // Ten certificates of the same date get numbers 1/2026/K to 10/2026/K. A descending
            // text sort would list "9/2026/K" first, because '9' > '1'. The test expects
            // "10/2026/K" on top, meaning the numbers are ordered by value.
            for (int i = 0; i < 10; i++)
                new PrzyjeciePojazdu { Kompletny = true, DataWystawienia = new DateTime(2026, 3, 5) }.Save();
            using (var lista = new PrzyjeciePojazdu_Lista_Okno())
            {
                // Unlike the other windows here, the list is shown non-modally before its grid
                // rows are read.
                lista.Show();
                var widok = Okno.Pole<DevExpress.XtraGrid.Views.Grid.GridView>(lista, "WidokListy");
                Assert.Equal(new[] { "10/2026/K", "9/2026/K" }, new[] { ((PrzyjeciePojazdu)widok.GetRow(0)).Numer, ((PrzyjeciePojazdu)widok.GetRow(1)).Numer });
            }
        }

        [Fact]
        public void WybranaDrukarkaIKluczSaZapisaneWUstawieniach()
        {
            // Settings.Save writes beyond this test run, so the current printer and key are kept
            // here and written back in finally.
            string drukarka = Ustawienia.Default.NazwaDrukarki, klucz = Ustawienia.Default.Licencja_AktywnyKlucz;
            try
            {
                using (var okno = new OknoUstawieniaWyborDrukarki())
                {
                    Okno.Pole<DevExpress.XtraEditors.ComboBoxEdit>(okno, "drukarka").Text = "Drukarka biurowa";
                    Okno.Wywolaj(okno, "PrzyciskOK_Click", null, EventArgs.Empty);
                }
                using (var okno = new OknoWyborKlucza())
                {
                    Okno.Pole<DevExpress.XtraEditors.TextEdit>(okno, "sciezka").Text = "/tmp/klucz.dkf";
                    Okno.Wywolaj(okno, "PrzyciskOK_Click", null, EventArgs.Empty);
                }
                // Reload drops the in-memory values and reads the stored ones. The asserts can
                // therefore pass only if the OK handlers saved the settings, not merely set them.
                Ustawienia.Default.Reload();
                Assert.Equal("Drukarka biurowa", Ustawienia.Default.NazwaDrukarki);
                Assert.Equal("/tmp/klucz.dkf", Ustawienia.Default.Licencja_AktywnyKlucz);
            }
            finally
            {
                // Restores the values read at the start even when an assert fails, and saves them
                // so the stored settings match what they were before the test.
                Ustawienia.Default.NazwaDrukarki = drukarka;
                Ustawienia.Default.Licencja_AktywnyKlucz = klucz;
                Ustawienia.Default.Save();
            }
        }

        [Fact]
        public void PieczatkaFirmyJestZapisanaIOdczytana()
        {
            using (var okno = new DaneStacji_Okno())
            {
                Okno.Wywolaj(okno, "DaneStacji_Okno_Shown", null, EventArgs.Empty);
                Okno.Pole<DevExpress.XtraEditors.TextEdit>(okno, "nazwa").Text = "Auto-Złom Sp. z o.o.";
                Okno.Pole<DevExpress.XtraEditors.TextEdit>(okno, "nip").Text = "1234563218";
                // The test checks only that index 1 maps to a type other than StacjaDemontazu.
                Okno.Pole<DevExpress.XtraEditors.ComboBoxEdit>(okno, "rodzaj_dzialalnosci").SelectedIndex = 1;
                Okno.Pole<DevExpress.XtraEditors.TextEdit>(okno, "seria_kompletnych").Text = "%NUMER%/%ROK%/S";
                Okno.Wywolaj(okno, "PrzyciskOK_Click", null, EventArgs.Empty);
            }
            OtworzBaze();
            UstawieniaPieczatki pieczatka = UstawieniaPieczatki.PobierzDane();
            Assert.Equal("Auto-Złom Sp. z o.o.", pieczatka.Nazwa);
            Assert.Equal("1234563218", pieczatka.NIP);
            // RodzajDzialalnosci holds an int, so the enum member is cast before comparing.
            Assert.NotEqual((int)TypDzialalnosciStacji.StacjaDemontazu, pieczatka.RodzajDzialalnosci);
            // The numbering series typed into the same window is read back from
            // KonfiguracjaUstawien, not from the stamp object.
            Assert.Equal("%NUMER%/%ROK%/S", KonfiguracjaUstawien.PobierzDane().Stacja_SeriaNumeracjiKompletnych);
        }
    
        [Fact]
        public void PytanieIZgloszenieBleduDocierajaDoSerwisuZgloszen()
        {
            // Binding to port 0 makes the system pick a free port. The listener is stopped at once
            // so that the service can bind that port.
            var wolny = new TcpListener(IPAddress.Loopback, 0);
            wolny.Start();
            int port = ((IPEndPoint)wolny.LocalEndpoint).Port;
            wolny.Stop();
            string plikZgloszen = Path.Combine(Path.GetTempPath(), "zgloszenia-" + Guid.NewGuid().ToString("N") + ".txt");
            // The service writes each received submission to this file, which the test reads back
            // after both sends.
            var serwis = new ZgloszenieService.SerwisZgloszen(port, plikZgloszen);
            serwis.Start();
            // This settings entry holds the web service address the error window posts to. The old
            // value is kept and restored in finally.
            object adres = Ustawienia.Default["Zaswiadczenia_pl_allemex_zgloszenie_WyslijZgloszenie"];
            Ustawienia.Default["Zaswiadczenia_pl_allemex_zgloszenie_WyslijZgloszenie"] = "http://127.0.0.1:" + port + "/WyslijZgloszenie.asmx";
            try
            {
                // With Info set, the window sends a question carrying an e-mail and a comment,
                // with no error details.
                using (var okno = new Allemex.Dodatki.OknoBledu { Info = true })
                {
                    Okno.Pole<DevExpress.XtraEditors.TextEdit>(okno, "email").Text = "jan@example.com";
                    Okno.Pole<DevExpress.XtraEditors.MemoEdit>(okno, "komentarz").Text = "Jak dodać logo?";
                    // Wyslij is a private method with no parameters, so it is invoked directly
                    // through reflection instead of through a click handler.
                    okno.GetType().GetMethod("Wyslij", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(okno, null);
                }
                // The second submission carries error details and a comment, but no e-mail.
                using (var okno = new Allemex.Dodatki.OknoBledu { Blad = "Błąd zapisu", Klasa = "Klasa: Test", OpisBledu = "at Test()" })
                {
                    Okno.Pole<DevExpress.XtraEditors.MemoEdit>(okno, "komentarz").Text = "Po kliknięciu Zapisz";
                    okno.GetType().GetMethod("Wyslij", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(okno, null);
                }
                // Both submissions land in the one file. The expected "Klasa: Klasa: Test" shows
                // that each field's label is written in front of the value exactly as it was set.
                string zapis = File.ReadAllText(plikZgloszen);
                foreach (string pole in new[] { "EmailKlienta: jan@example.com", "KomentarzKlienta: Jak dodać logo?",
                    "Blad: Błąd zapisu", "Klasa: Klasa: Test", "OpisBledu: at Test()", "KomentarzKlienta: Po kliknięciu Zapisz" })
                    Assert.Contains(pole, zapis);
            }
            finally
            {
                Ustawienia.Default["Zaswiadczenia_pl_allemex_zgloszenie_WyslijZgloszenie"] = adres;
                // Stopped only after the address has been restored, so the service is released
                // even when an assert fails.
                serwis.Stop();
            }
        }
    }
}
