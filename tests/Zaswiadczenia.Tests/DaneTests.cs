// Data jobs of 003: certificates numbered from the masks in KonfiguracjaUstawien and
// read back through XPO, the waste-code catalogue seeding, the active permit.
using System;
using System.IO;
using DevExpress.Xpo;
using DevExpress.Xpo.DB;
using Xunit;

namespace Zaswiadczenia.Tests
{
    /// <summary>
    /// XpoDefault.DataLayer is static state shared by every test. Putting them in one xUnit
    /// collection keeps them from running in parallel and swapping each other's database.
    /// </summary>
    [Collection("XPO")]
    public class DaneTests : IDisposable
    {
        /// <summary>
        /// xUnit builds a new instance for each test, so every test gets its own empty database
        /// file.
        /// </summary>
        readonly string plik = Path.Combine(Path.GetTempPath(), "dane-" + Guid.NewGuid().ToString("N") + ".ddb");

        public DaneTests()
        {
            OtworzBaze();
        }

        public void Dispose()
        {
            // The static layer is cleared before the file is deleted, so no later test in the
            // collection reaches a layer pointing at the removed file.
            XpoDefault.DataLayer = null;
            File.Delete(plik);
        }

        /// <summary>As the program opens a database: a new data layer, hence a new default session.</summary>
        void OtworzBaze()
        {
            // DatabaseAndSchema creates the file and its tables on first use. Calling this again
            // mid-test makes later reads come from the file, not from objects already held in
            // memory.
            XpoDefault.DataLayer = XpoDefault.GetDataLayer(SQLiteConnectionProvider.GetConnectionString(plik), AutoCreateOption.DatabaseAndSchema);
        }

        static PrzyjeciePojazdu Zapisz(bool kompletny, int rok)
        {
            // The year chosen here decides which yearly series the number falls into, as the
            // second test shows.
            var dokument = new PrzyjeciePojazdu { Kompletny = kompletny, DataWystawienia = new DateTime(rok, 3, 5) };
            dokument.Save();
            return dokument;
        }

        [Fact]
        public void ZaswiadczenieDostajeNumerZMaskiIWracaZBazy()
        {
            var konfiguracja = KonfiguracjaUstawien.PobierzDane();
            // With a date of 2026-03-05 and the first complete certificate, %MIESIAC% gives 03,
            // %ROK% gives 2026 and %NUMER% gives 1, hence "ZD/03/2026/1".
            konfiguracja.Stacja_SeriaNumeracjiKompletnych = "ZD/%MIESIAC%/%ROK%/%NUMER%";
            konfiguracja.Save();

            var dokument = new PrzyjeciePojazdu
            {
                Kompletny = true,
                DataWystawienia = new DateTime(2026, 3, 5),
                Marka = "Fiat",
                NumerVIN = "ZFA16900000123456",
                MasaWlasna = 860.5m,
                LiczbaTablic = 2,
                PodlegajacyUstawie = true,
                Uwagi = new string('u', 300)
            };
            dokument.Save();
            Assert.Equal("ZD/03/2026/1", dokument.Numer);

            OtworzBaze();
            var odczytany = (PrzyjeciePojazdu)XpoDefault.Session.GetObjectByKey(typeof(PrzyjeciePojazdu), dokument.Oid);
            Assert.NotSame(dokument, odczytany);
            // This compares all ten values in one assertion, element by element; a reloaded
            // document is expected to have Nowy false.
            Assert.Equal(new object[] { "ZD/03/2026/1", true, new DateTime(2026, 3, 5), "Fiat", "ZFA16900000123456", 860.5m, 2, true, dokument.Uwagi, false },
                new object[] { odczytany.Numer, odczytany.Kompletny, odczytany.DataWystawienia, odczytany.Marka, odczytany.NumerVIN, odczytany.MasaWlasna, odczytany.LiczbaTablic, odczytany.PodlegajacyUstawie, odczytany.Uwagi, odczytany.Nowy });
        }

        [Fact]
        public void SerieKompletnychINiekompletnychRosnaOsobnoIZaczynajaSieOdNowaWNowymRoku()
        {
            // With the default masks checked at the end, complete (K) and incomplete (NK)
            // certificates count separately, and 2027 starts again at 1 while 2026 goes on.
            Assert.Equal("1/2026/K", Zapisz(true, 2026).Numer);
            Assert.Equal("1/2026/NK", Zapisz(false, 2026).Numer);
            Assert.Equal("2/2026/K", Zapisz(true, 2026).Numer);
            Assert.Equal("1/2027/K", Zapisz(true, 2027).Numer);

            OtworzBaze();
            // After reopening, the 2026 complete series continues at 3. The counter therefore
            // follows what is stored, not state held by the earlier session.
            Assert.Equal("3/2026/K", Zapisz(true, 2026).Numer);
            var konfiguracja = KonfiguracjaUstawien.PobierzDane();
            Assert.Equal("%NUMER%/%ROK%/K", konfiguracja.Stacja_SeriaNumeracjiKompletnych);
            Assert.Equal("%NUMER%/%ROK%/NK", konfiguracja.Stacja_SeriaNumeracjiNiekompletnych);
        }

        [Fact]
        public void PonownyZapisNieZmieniaNumeru()
        {
            // The document is loaded after reopening, so this Save is an update of a stored row,
            // not a first save.
            int oid = Zapisz(true, 2026).Oid;
            OtworzBaze();
            var dokument = (PrzyjeciePojazdu)XpoDefault.Session.GetObjectByKey(typeof(PrzyjeciePojazdu), oid);
            dokument.Marka = "Opel";
            dokument.Save();

            Assert.Equal("1/2026/K", dokument.Numer);
            // Re-saving used no number, so the next new certificate still gets 2.
            Assert.Equal("2/2026/K", Zapisz(true, 2026).Numer);
        }

        [Fact]
        public void KatalogOdpadowPowstajeRazWBazie()
        {
            KodOdpadu.GenerujKodyOdpadow();
            OtworzBaze();
            // The second call, made on a fresh data layer over the same file, must add nothing, so
            // the table still holds two codes.
            KodOdpadu.GenerujKodyOdpadow();

            using (var kody = new XPCollection(typeof(KodOdpadu)))
            {
                Assert.Equal(2, kody.Count);
                // The test relies on the collection returning the codes in this order.
                var kod = (KodOdpadu)kody[0];
                Assert.Equal("16 01 04*", kod.Kod);
                Assert.Equal("16 01 Zużyte lub nie nadające się do użytkowania pojazdy (włączając maszyny pozadrogowe), odpady z demontażu, przeglądu i konserwacji pojazdów (z wyłączeniem grup 13 i 14 oraz podgrup 16 06 i 16 08)", kod.PelnaPodGrupa);
                Assert.Equal("16 01 06", ((KodOdpadu)kody[1]).Kod);
            }
        }

        [Fact]
        public void PobierzAktywnaZwracaAktywnaDecyzje()
        {
            // An empty database has no permit at all.
            Assert.Null(UstawieniaDaneStacjiDecyzja.PobierzAktywna());
            new UstawieniaDaneStacjiDecyzja { NumerDecyzji = "OS.1/2013", Aktywna = false }.Save();
            // A permit with Aktywna false is not returned.
            Assert.Null(UstawieniaDaneStacjiDecyzja.PobierzAktywna());
            new UstawieniaDaneStacjiDecyzja { NumerDecyzji = "OS.7/2014", Aktywna = true }.Save();

            // Reopening shows that the active permit is found by querying the database.
            OtworzBaze();
            Assert.Equal("OS.7/2014", UstawieniaDaneStacjiDecyzja.PobierzAktywna().NumerDecyzji);
        }
    }
}
