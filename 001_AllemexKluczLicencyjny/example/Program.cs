/*
 * Writes a licence key to a file and reads it back with a second instance built from the same
 * name, password and path. The writer fills every key field, then calls ZapiszKlucz. The reader
 * calls OdczytajKlucz and prints the fields it loaded.
 */
using System;
using System.IO;
using Allemex.KluczLicencyjny;

namespace KluczPrzyklad
{
	/// <summary>
	/// Przykład: zapisuje klucz licencyjny do pliku i odczytuje go z powrotem.
	/// </summary>
	class Program
	{
		static int Main ( string[] args )
		{
			// The first command-line argument, if given, is the key file path. Otherwise the file
			// goes in the user's temp folder.
			string plik = args.Length > 0 ? args[0] : Path.Combine ( Path.GetTempPath ( ), "przyklad.dkf" );

			KluczLicencyjny zapis = new KluczLicencyjny ( "przyklad_nazwa", "przyklad_haslo", plik );
			zapis.NazwaFirmy = "Firma Przykładowa Sp. z o.o.";
			zapis.Nazwisko = "Jan Kowalski";
			zapis.Adres = "ul. Przykładowa 1, 00-001 Warszawa";
			zapis.NumerSeryjny = "PRZ-0001";
			zapis.DataWygasniecia = "2027-12-31";
			zapis.DataWygenerowania = DateTime.Today.ToString ( "yyyy-MM-dd" );
			zapis.Aplikacja = "Przyklad";
			zapis.TypKlucza = "TEST";
			zapis.LiczbaLicencji = "1";
			zapis.ZapiszKlucz ( );

			// This is a fresh instance, so the printed values come from the file and not from the
			// writer's memory.
			KluczLicencyjny odczyt = new KluczLicencyjny ( "przyklad_nazwa", "przyklad_haslo", plik );
			// If the read fails, the program prints the path and exits with code 1. On success it
			// returns 0.
			if ( !odczyt.OdczytajKlucz ( ) )
			{
				Console.WriteLine ( "Nie udało się odczytać klucza: " + plik );
				return 1;
			}

			Console.WriteLine ( "Plik:               " + odczyt.NazwaPliku );
			Console.WriteLine ( "Firma:              " + odczyt.NazwaFirmy );
			Console.WriteLine ( "Nazwisko:           " + odczyt.Nazwisko );
			Console.WriteLine ( "Adres:              " + odczyt.Adres );
			Console.WriteLine ( "Numer seryjny:      " + odczyt.NumerSeryjny );
			Console.WriteLine ( "Data wygaśnięcia:   " + odczyt.DataWygasniecia );
			Console.WriteLine ( "Data wygenerowania: " + odczyt.DataWygenerowania );
			Console.WriteLine ( "Aplikacja:          " + odczyt.Aplikacja );
			Console.WriteLine ( "Typ klucza:         " + odczyt.TypKlucza );
			Console.WriteLine ( "Liczba licencji:    " + odczyt.LiczbaLicencji );
			return 0;
		}
	}
}
