/*
 * Tests that a licence key written by ZapiszKlucz can be read back by OdczytajKlucz through a
 * second instance built with the same name, password and path. They also check that reading fails
 * for an empty path, a missing file and a file of 64 zero bytes, and that name "ab" with password
 * "cd" writes no file.
 */
using System.IO;
using Allemex.KluczLicencyjny;
using Xunit;

namespace Allemex.KluczLicencyjny.Tests
{
	public class KluczLicencyjnyTests
	{
		private static string TymczasowyPlik ( )
		{
			// A random name in the temp folder means each test uses its own file and never meets a
			// leftover one.
			return Path.Combine ( Path.GetTempPath ( ), Path.GetRandomFileName ( ) + ".dkf" );
		}

		[Fact]
		public void ZapisanyKluczOdczytujeSieZTymiSamymiPolami ( )
		{
			string plik = TymczasowyPlik ( );
			// The Polish letters check that non-ASCII text survives the write and read.
			var zapis = new KluczLicencyjny ( "test_nazwa", "test_haslo", plik )
			{
				NazwaFirmy = "Firma Łódź", Nazwisko = "Nowak", Adres = "ul. Długa 5", NumerSeryjny = "S-42",
				DataWygasniecia = "2030-01-31", DataWygenerowania = "2026-12-15", Aplikacja = "TestApp",
				TypKlucza = "PELNY", LiczbaLicencji = "3"
			};
			zapis.ZapiszKlucz ( );

			var odczyt = new KluczLicencyjny ( "test_nazwa", "test_haslo", plik );
			Assert.True ( odczyt.OdczytajKlucz ( ) );
			Assert.Equal ( "Firma Łódź", odczyt.NazwaFirmy );
			Assert.Equal ( "Nowak", odczyt.Nazwisko );
			Assert.Equal ( "ul. Długa 5", odczyt.Adres );
			Assert.Equal ( "S-42", odczyt.NumerSeryjny );
			Assert.Equal ( "2030-01-31", odczyt.DataWygasniecia );
			Assert.Equal ( "2026-12-15", odczyt.DataWygenerowania );
			Assert.Equal ( "TestApp", odczyt.Aplikacja );
			Assert.Equal ( "PELNY", odczyt.TypKlucza );
			Assert.Equal ( "3", odczyt.LiczbaLicencji );
			// Assert throws on failure, so a failing test leaves this file behind.
			File.Delete ( plik );
		}

		[Fact]
		public void PustaNazwaBrakujacyPlikIZlyPodpisSaOdrzucane ( )
		{
			Assert.False ( new KluczLicencyjny ( "test_nazwa", "test_haslo", "" ).OdczytajKlucz ( ) );
			// A fresh random name that is never written, so the file does not exist.
			Assert.False ( new KluczLicencyjny ( "test_nazwa", "test_haslo", TymczasowyPlik ( ) ).OdczytajKlucz ( ) );

			string plik = TymczasowyPlik ( );
			File.WriteAllBytes ( plik, new byte[64] );
			Assert.False ( new KluczLicencyjny ( "test_nazwa", "test_haslo", plik ).OdczytajKlucz ( ) );
			File.Delete ( plik );
		}

		[Fact]
		public void ZaKrotkaNazwaIHasloNieZapisujaKlucza ( )
		{
			string plik = TymczasowyPlik ( );
			new KluczLicencyjny ( "ab", "cd", plik ).ZapiszKlucz ( );
			Assert.False ( File.Exists ( plik ) );
		}
	}
}
