using System.Xml;

namespace Allemex.KluczLicencyjny
{
	/// <summary>
	/// Podstawowa klasa obiektu klucza licencyjnego. Udostępnia wszystkie 
	/// najważniejsze funkcje do ładowania danych z pliku i zapisania.
	/// Wykorzystuje klasę KluczXML do odczytu i zapisu danych.
	/// </summary>
	public class KluczLicencyjny
	{
		private XmlDocument dokument_xml;
		private KluczXML klucz;
		private string nazwa_pliku;

		public string NazwaPliku
		{
			get{ return nazwa_pliku; }
			set{ nazwa_pliku = value; }
		}

		//- parametry klucza
		private string firma				= "";
		private string nazwisko				= "";
		private string adres				= "";
		private string numer				= "";
		private string data_wygasniecia		= "";
		private string data_wygenerowania	= "";
		private string aplikacja			= "";
		private string typ_klucza			= "";
		private string liczba_licencji		= "";

		/// <summary>
		/// Konstruktor obiektu licencji.
		/// </summary>
		/// <param name="nazwa">Nazwa używana do zaszyfrowania danych.</param>
		/// <param name="haslo">Hasło używane do zaszyfrowania danych z kluczem.</param>
		/// <param name="nazwa_pliku">Nazwa pliku, do którego zostanie zapisany lub skąd zostanie odczytany klucz.</param>
		public KluczLicencyjny ( string nazwa, string haslo, string nazwa_pliku )
		{
			klucz = new KluczXML ( nazwa, haslo );
			this.nazwa_pliku = nazwa_pliku;
		}

		public string NazwaFirmy
		{
			get{ return this.firma; }
			set{ this.firma = value; }
		}

		public string Nazwisko
		{
			get{ return this.nazwisko; }
			set{ this.nazwisko = value; }
		}

		public string Adres
		{
			get{ return this.adres; }
			set{ this.adres = value; }
		}

		public string NumerSeryjny
		{
			get{ return this.numer; }
			set{ this.numer = value; }
		}
	
		public string DataWygasniecia
		{
			get{ return this.data_wygasniecia; }
			set{ this.data_wygasniecia = value; }
		}

		public string DataWygenerowania
		{
			get{ return this.data_wygenerowania; }
			set{ this.data_wygenerowania = value; }
		}
		
		public string Aplikacja
		{
			get{ return this.aplikacja; }
			set{ this.aplikacja = value; }
		}

		public string TypKlucza
		{
			get{ return this.typ_klucza; }
			set{ this.typ_klucza = value; }
		}

		public string LiczbaLicencji
		{
			get{ return this.liczba_licencji; }
			set{ this.liczba_licencji = value; }
		}

		/// <summary>
		/// Zapisuje klucz do pliku, podany w konstruktorze.
		/// </summary>
		public void ZapiszKlucz ( )
		{
			dokument_xml = new System.Xml.XmlDocument ();

			//- Deklaracja dokumnetu XML, stndardowa.
			dokument_xml.CreateXmlDeclaration ( "1.0", System.Text.Encoding.Default.ToString() , "no" );

			//- Dodaj wszystkie węzły z wartościami.
			
			//- Tworzenie węzła bazowego dokumentu.
			XmlNode _root = dokument_xml.CreateNode ( System.Xml.XmlNodeType.Element, "klucz", "" );
			dokument_xml.AppendChild ( _root );

			XmlElement root_elem = dokument_xml.DocumentElement;

			//- Sekcja firma :
			XmlNode _firma = dokument_xml.CreateNode ( System.Xml.XmlNodeType.Element, "firma", "" );
			_firma.InnerText = firma;
			
			XmlNode _nazwisko = dokument_xml.CreateNode ( System.Xml.XmlNodeType.Element, "nazwisko", "" );
			_nazwisko.InnerText = nazwisko;
						
			XmlNode _adres = dokument_xml.CreateNode ( System.Xml.XmlNodeType.Element, "adres", "" );
			_adres.InnerText = adres;

			XmlNode _numer = dokument_xml.CreateNode ( System.Xml.XmlNodeType.Element, "numer", "" );
			_numer.InnerText = numer;
			
			XmlNode _data_wygasniecia = dokument_xml.CreateNode ( System.Xml.XmlNodeType.Element, "data_wygasniecia", "" );
			_data_wygasniecia.InnerText = data_wygasniecia;
			
			XmlNode _data_wygenerowania = dokument_xml.CreateNode ( System.Xml.XmlNodeType.Element, "data_wygenerowania", "" );
			_data_wygenerowania.InnerText = data_wygenerowania;

			XmlNode _aplikacja = dokument_xml.CreateNode ( System.Xml.XmlNodeType.Element, "aplikacja", "" );
			_aplikacja.InnerText = aplikacja;

			XmlNode _typ_klucza = dokument_xml.CreateNode ( System.Xml.XmlNodeType.Element, "typ", "" );
			_typ_klucza.InnerText = typ_klucza;

			XmlNode _liczba_licencji = dokument_xml.CreateNode ( System.Xml.XmlNodeType.Element, "liczba_licencji", "" );
			_liczba_licencji.InnerText = liczba_licencji;

			//- Dopisuj do dokumentu XML
			root_elem.AppendChild ( _firma );
			root_elem.AppendChild ( _nazwisko );
			root_elem.AppendChild ( _adres );
			root_elem.AppendChild ( _numer );
			root_elem.AppendChild ( _data_wygasniecia );
			root_elem.AppendChild ( _data_wygenerowania );
			root_elem.AppendChild ( _aplikacja );
			root_elem.AppendChild ( _typ_klucza );
			root_elem.AppendChild ( _liczba_licencji );

			//- zapis dokumentu XML do pliku.
			this.klucz.ZapiszKlucz ( this.dokument_xml, nazwa_pliku );
		}

		/// <summary>
		/// Odczytuje klucz z pliku, podanego w konstruktorze
		/// </summary>
		public bool OdczytajKlucz( )
		{
			if ( this.nazwa_pliku.Length == 0 ) return false;

			//- Odczyta i odszyfruje klucz z pliku
			dokument_xml = this.klucz.OdczytajKlucz ( this.nazwa_pliku );

			if ( dokument_xml == null ) return false;

			//- Węzeł bazowy dokumentu.
			XmlNode _root = dokument_xml.FirstChild;
 			
			//- odczyt zawartości dokumentu.
			this.firma = _root["firma"].InnerText;
			this.nazwisko = _root["nazwisko"].InnerText;
			this.adres = _root["adres"].InnerText;
			this.numer = _root["numer"].InnerText;
			this.data_wygasniecia = _root["data_wygasniecia"].InnerText;
			this.data_wygenerowania = _root["data_wygenerowania"].InnerText;
			this.aplikacja = _root["aplikacja"].InnerText;
			this.typ_klucza = _root["typ"].InnerText;
			this.liczba_licencji = _root["liczba_licencji"].InnerText;

			return true;
		}
	}
}
