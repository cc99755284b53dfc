using System;
using System.IO;
using System.Xml;
using System.Security.Cryptography;
using System.Text;
using System.Diagnostics;
using System.Windows.Forms;


namespace Allemex.KluczLicencyjny
{
	/// <summary>
	/// Zapis i odczyt bezpieczynych danych typu XML. Szyfrowanie 
	/// Rijndael-em + sprawdzanie sygnatury fromatu pliku. 
	/// </summary>
	public class KluczXML
	{
		private const int BIN_SIZE = 4096;

		private byte[]		podpis;
		private string		nazwa;
		private string		haslo;
		private byte[]		klucz_md5;
		private byte[]		md5IV;	//- wektor inicjalizujący MD5.

		private bool		parametry_ok; //- dodatkowy tag, czy parametry ustawine są dobrze.

		public KluczXML ( string nazwa, string haslo )
		{
			this.nazwa = nazwa;
			this.haslo = haslo;

			//- Sprawdzenie długości hasła i nazwy.
			if ( nazwa.Length + haslo.Length < 6 ) // min. 6 znaków łącznie.
			{
				parametry_ok = false;
				return;
			}
			else
				parametry_ok = true;

			GenerujPodpis ( );
			GenerujKlucz ( );
			GenerujIV ( );  //- IV bazuje na haśle i nazwie
		}


		#region Prywatne metody klasy ( generacja klucza, IV, podpisu)


		private void GenerujPodpis ( )
		{
			podpis = new byte[16] { 68, 97, 114, 83, 111, 102, 116, 0, 
									 5, 89, 239, 255, 45, 188, 7, 33 };	
		}

		/// <summary>
		/// Generuje klucz z hasła i nazwy.
		/// </summary>
		private void GenerujKlucz ( )
		{
			MD5 md5 = new MD5CryptoServiceProvider ();

			//- klucz powstaje z nazwa + haslo.
			StringBuilder sb = new StringBuilder ( nazwa + haslo );
			
			int u;
			char temp;
			for ( u=1; u < sb.Length; u+=2 )
			{
				temp = sb[u];
				sb[u-1] = sb[u];
				sb[u] = temp;
			}

			Encoding uni = Encoding.Unicode;
			byte [] bytedKlucz = uni.GetBytes ( sb.ToString() );

			klucz_md5 = md5.ComputeHash ( bytedKlucz );
		}

		/// <summary>
		/// Generuje wektor inicjalizujący za pomocą MD5 - ustawia na 
		/// podstawie hasła i nazwy, z odpowiednią zmianą na kolejność znaków.
		/// </summary>
		private void GenerujIV ( )
		{
			MD5 md5 = new MD5CryptoServiceProvider ( );

			//- Odwrócona kolejność: hasło + nazwa.
			string cos = haslo + nazwa;
			Encoding uni = Encoding.Unicode;
			byte[] cos_bytes = uni.GetBytes ( cos );

			md5IV = md5.ComputeHash ( cos_bytes );
		}


		/// <summary>
		/// Podpisuje plik format danych
		/// </summary>
		/// <param name="fOut">Plik wyjściowy</param>
		private void ZapiszPodpis ( FileStream fOut )
		{
			fOut.Position = 0;
			fOut.Write ( podpis, 0, 16 ) ; //- stała dlugość podpisu = 16 bajtów.
		}


		/// <summary>
		/// Odczytuje podpis z pliku, informującz, że to format danych
		/// właściwy dla tego programu.
		/// </summary>
		/// <param name="fIn">Plik wejściowy</param>
		/// <returns>True, lub false, gdy nieodpowiednia sygnatura (brak)</returns>
		private bool WeryfikujPodpis ( FileStream fIn )
		{
			byte[] podpis = new byte [16];
			fIn.Read ( podpis, 0, 16 );

			//- Sprawdzenie kolejnych wartości w tablicy.
			for ( int i=0; i<16; i++ )
				if ( podpis[i] != this.podpis[i] )
					return false;

			fIn.Position = 0;
			return true;
		}

		#endregion


		/// <summary>
		/// Odczyt pliku XML, zaszyfrowanego.
		/// </summary>
		/// <param name="nazwa_pliku">Nazwa pliku z kluczem</param>
		/// <returns>Zwraca tekstowy dokument XML, lub null w przypadku gdy nie udało się 
		/// otworzyć dokumentu z jakichkolwiek względów.</returns>
		public XmlDocument OdczytajKlucz( string nazwa_pliku )
		{
			FileInfo fInfo = new FileInfo ( nazwa_pliku );

			//- Sprawdzenie, czy dobre hasło i nazwa, lub nie występuje właściwy plik.
			if ( !parametry_ok ) return null;
			if ( !fInfo.Exists ) return null; 

			if ( fInfo.Length > int.MaxValue ) return null; //- za duzy plik.

			FileStream fIn;
			try
			{
				fIn = new FileStream ( fInfo.FullName, FileMode.Open, FileAccess.Read, FileShare.Read );
			}
			catch ( Exception ex )
			{
				MessageBox.Show ( "KluczLicencyjny: Wyjatek2: " + ex.Message );
				return null;
			}

			//- Sprawdzanie podpisu
			if ( !WeryfikujPodpis ( fIn ) ) 
			{
				fIn.Close ( );
				return null;
			}

			//- Deszyfrowanie.
			RijndaelManaged rdm = new RijndaelManaged ( );
			rdm.Padding = PaddingMode.Zeros; 

			ICryptoTransform ict = rdm.CreateDecryptor ( klucz_md5, md5IV );

			byte[] datain = new byte [ (int)fInfo.Length - this.podpis.Length ];
			fIn.Position = this.podpis.Length; //- przeczytaj bez podpisu ( format )
			fIn.Read ( datain, 0, datain.Length );

			MemoryStream msIn = new MemoryStream ( datain );
			CryptoStream csIn = new CryptoStream ( msIn, ict, CryptoStreamMode.Read );

			//- wczytaj dokument XML - odszyfrowany
			XmlDocument document = new XmlDocument ();
			document.XmlResolver = null;
			try
			{
				document.Load ( csIn );
			}
			catch ( Exception ex )
			{
				System.Windows.Forms.MessageBox.Show ( "KluczLicencyjny: Wyjatek: " + ex.Message );
				fIn.Close ( );
				return null;
			}

			msIn.Flush ( );
			msIn.Close ( );

			fIn.Close ( );

			return document;
		}

		/// <summary>
		/// Szyfruje dokument XML i zapisuje go do pliku wraz z podpisem.
		/// </summary>
		/// <param name="dane">Dokument XML z kluczem.</param>
		/// <param name="nazwa_pliku">Nazwa pliku, do którego zostanie zapisany zaszyfrowany klucz.</param>
		public void ZapiszKlucz ( XmlDocument dane, string nazwa_pliku )
		{
			if ( !parametry_ok )
			{
				Trace.WriteLine ( "Bledne parametry - nie mozna wykonac operacji!" );
				return;
			}

			FileStream fOut;
		
			MemoryStream msPrimitiveIn = new MemoryStream ( );
			
			//- zapis do strumienia pamięci.
			dane.Save ( msPrimitiveIn );
 			msPrimitiveIn.Position = 0;

			//- Wyjście
			fOut = new FileStream ( nazwa_pliku, FileMode.Create );
			ZapiszPodpis ( fOut );

			//- Szyfrowanie
			RijndaelManaged rdm = new RijndaelManaged ( );
			rdm.Padding = PaddingMode.Zeros; //- linia potrzebna dla 
									 //- ominięcia bufor.tag.
									 //- finalblock => nieskończona
									 //- prętla - error.

			ICryptoTransform ict = rdm.CreateEncryptor ( klucz_md5, md5IV );
			CryptoStream csOut = new CryptoStream ( fOut, ict, CryptoStreamMode.Write );

			//- kopiowanie strumienia.
			byte[] bin = new byte [ BIN_SIZE ];
			int ReadSoFar = 0;

			int len = (int)msPrimitiveIn.Length;
			while( ReadSoFar < len )
			{
				int iRead = msPrimitiveIn.Read ( bin, 0, bin.Length );

				if ( iRead == 0 && ReadSoFar == 0 )
				{
					Trace.WriteLine ( "No read" );
					break;
				}

				csOut.Write ( bin, 0, iRead );

				ReadSoFar += iRead;
			}
			csOut.FlushFinalBlock ( );
			
			csOut.Close ();
			fOut.Close();
			msPrimitiveIn.Close ( );
		}
	}
}
