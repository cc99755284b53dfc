/*
 * Stores one vehicle intake record (vehicle, owner, authorised person and waste data) and prints
 * the intake certificate from it. The non-stored Nowy flag is set true by AfterConstruction and
 * false by OnLoaded. OnSaving reads that flag to give a newly created record a document number
 * built from a mask in KonfiguracjaUstawien. Drukuj picks one of two report layouts by Kompletny
 * and fills it from this record and from company, station and permit settings. It converts each
 * HTML fragment to RTF through one shared RichEditControl, then either previews the report once or
 * prints a configured number of numbered copies. Drukuj only reads Numer, so a record printed
 * before its first save shows whatever Numer holds.
 */
using System;
using DevExpress.Xpo;
using Allemex.DemontazPojazdow;

namespace Zaswiadczenia
{
    /// <summary>
    /// XPObject supplies the integer key and persistence; XPO stores the public read/write
    /// properties below as columns unless they are marked NonPersistent.
    /// </summary>
    public class PrzyjeciePojazdu : XPObject
    {
        /// <summary>
        /// Used without an explicit session, so the XPO base class decides which session the object
        /// belongs to.
        /// </summary>
        public PrzyjeciePojazdu() : base() { }

        /// <summary>
        /// Used when the object is created in, or loaded by, a specific Session.
        /// </summary>
        public PrzyjeciePojazdu(Session session) : base(session) { }

        /// <summary>
        /// XPO calls AfterConstruction for objects created in code, not for objects read back from
        /// the database, so this marks only fresh records as new.
        /// </summary>
        public override void AfterConstruction()
        {
            base.AfterConstruction();

            Nowy = true;
        }

        /// <summary>
        /// OnLoaded runs after a stored record's values are read, so a loaded record is never
        /// renumbered, even if its Numer is empty.
        /// </summary>
        protected override void OnLoaded()
        {
            base.OnLoaded();
            
            Nowy = false;
        }

        /// <summary>
        /// Numbering needs both Nowy true and an empty Numer. A new record saved a second time
        /// keeps the number from its first save, because Numer is no longer empty. A number entered
        /// by hand before the first save is kept as it is. The generated Numer is set before
        /// base.OnSaving runs.
        /// </summary>
        protected override void OnSaving()
        {
            if (Nowy && string.IsNullOrEmpty(Numer))
            {
                // Settings are fetched on each numbered save, so a mask changed in settings
                // affects the next new record.
                KonfiguracjaUstawien konfiguracja = KonfiguracjaUstawien.PobierzDane();

                String maska = "";

                // Complete and incomplete vehicles use separate mask settings, so each kind gets
                // its own number format and suffix.
                if (Kompletny)
                {
                    maska = konfiguracja.Stacja_SeriaNumeracjiKompletnych;

                    // An empty mask is replaced by the default "%NUMER%/%ROK%/K" and saved back.
                    // After the first numbered complete intake, the settings hold an explicit mask
                    // that can be edited.
                    if (String.IsNullOrEmpty(maska))
                    {
                        konfiguracja.Stacja_SeriaNumeracjiKompletnych = "%NUMER%/%ROK%/K";
                        maska = "%NUMER%/%ROK%/K";
                        konfiguracja.Save();
                    }
                }
                else
                {
                    // The mask is read from a new PobierzDane result here, while the default below
                    // is written into konfiguracja, the object fetched at the top of the block.
                    maska = KonfiguracjaUstawien.PobierzDane().Stacja_SeriaNumeracjiNiekompletnych;

                    // Same fallback as the complete branch, but with the "/NK" suffix, saved to
                    // the incomplete-vehicle setting.
                    if (String.IsNullOrEmpty(maska))
                    {
                        konfiguracja.Stacja_SeriaNumeracjiNiekompletnych = "%NUMER%/%ROK%/NK";
                        maska = "%NUMER%/%ROK%/NK";
                        konfiguracja.Save();
                    }
                }

                // Builds a two-digit month: month 3 gives "03" and month 11 gives "11". It takes
                // effect only if the mask contains %MIESIAC%; neither default mask does.
                String miesiac = "";

                if(this.DataWystawienia.Month < 10)
                {
                    miesiac += "0" + this.DataWystawienia.Month.ToString();
                }
                else
                {
                    miesiac = this.DataWystawienia.Month.ToString();
                }

                // Year and month are filled in before the counter is asked for, leaving only
                // %NUMER% open. For example, "%NUMER%/%ROK%/K" with a four-digit year Y becomes
                // "%NUMER%/Y/K".
                maska = maska.Replace("%ROK%", this.DataWystawienia.Year.ToString()).Replace("%MIESIAC%", miesiac);
                // The partly filled mask is the only argument SeriaNumeracji.GetNextUniqueValue
                // receives, so the text alone identifies the series it draws from. A different
                // year, month value or suffix gives a different argument.
                int numer = SeriaNumeracji.GetNextUniqueValue(maska);

                // The returned counter replaces %NUMER%. If the counter returns 7, the example
                // above becomes "7/Y/K". A mask with no %NUMER% still takes a counter value, but
                // gives the same Numer text each time.
                this.Numer = maska.Replace("%NUMER%", numer.ToString());
            }

            base.OnSaving();
        }

        /// <summary>
        /// Backing field for DataWystawienia. Unlike the auto-properties below, its setter goes
        /// through SetPropertyValue.
        /// </summary>
        private DateTime fDataWystawienia;
        /// <summary>
        /// Data wystawienia zaswiadczenia
        /// </summary>
        public DateTime DataWystawienia
        {
            // Returns the stored value; its Year and Month feed the number mask in OnSaving and
            // its short date form is printed by Drukuj.
            get { return fDataWystawienia; }
            // SetPropertyValue stores the value and raises XPO's change notification, so bound
            // editors and the unit of work see the change.
            set { SetPropertyValue<DateTime>("DataWystawienia", ref fDataWystawienia, value); }
        }

        /// <summary>
        /// Backing field for IdMagazynu, which uses the same notifying setter pattern as
        /// DataWystawienia.
        /// </summary>
        private int fIdMagazynu;
        /// <summary>
        /// Lokalizacja magazynowa
        /// </summary>
        public int IdMagazynu
        {
            get { return fIdMagazynu; }
            // Changes go through SetPropertyValue, so they are tracked like DataWystawienia; the
            // plain auto-properties below are stored but raise no change notification.
            set { SetPropertyValue<int>("IdMagazynu", ref fIdMagazynu, value); }
        }
        /// <summary>
        /// PESEL osoby upoważnionej
        /// </summary>
        public String UpowaznionyPesel { get; set; }
        /// <summary>
        /// Nr dowodu osobistego osoby upoważnionej
        /// </summary>
        public String UpowaznionyDowod { get; set; }
        /// <summary>
        /// Notatka
        /// </summary>
        public String Notatka { get; set; }
        /// <summary>
        /// Czy pojazd jest kompletny
        /// </summary>
        public Boolean Kompletny { get; set; }
        /// <summary>
        /// Identyfikator serii numeracji
        /// </summary>
        public int IdSerii { get; set; }
        /// <summary>
        /// Identyfikator KEO
        /// </summary>
        public int IdKEO { get; set; }
        /// <summary>
        /// Znak wyróżniający panstwa
        /// </summary>
        public String ZnakPanstwa { get; set; }
        /// <summary>
        /// Numer KEO
        /// </summary>
        public String NumerKEO { get; set; }
        /// <summary>
        /// Numer przyjęcia
        /// </summary>
        public String Numer { get; set; }

        /// <summary>
        /// Nazwa pojazdu
        /// </summary>
        public String NazwaPojazdu { get; set; }
        /// <summary>
        /// Marka pojazdu
        /// </summary>
        public String Marka { get; set; }
        /// <summary>
        /// Typ pojazdu
        /// </summary>
        public String Typ { get; set; }
        /// <summary>
        /// Model pojazdu
        /// </summary>
        public String Model { get; set; }
        /// <summary>
        /// Numer VIN pojazdu
        /// </summary>
        public String NumerVIN { get; set; }
        /// <summary>
        /// Numer rejestracyjny pojazdu
        /// </summary>
        public String NumerRejestracyjny { get; set; }
        /// <summary>
        /// Dowód rejestracyjny pojazdu
        /// </summary>
        public String DowodRejestracyjny { get; set; }
        /// <summary>
        /// Karta pojazdu
        /// </summary>
        public String KartaPojazdu { get; set; }
        /// <summary>
        /// Liczba tablic rejestracyjnych
        /// </summary>
        public int LiczbaTablic { get; set; }
        /// <summary>
        /// Uwagi
        /// </summary>
        public String Uwagi { get; set; }
        /// <summary>
        /// Kod odpadu
        /// </summary>
        public String KodOdpadu { get; set; }
        /// <summary>
        /// Rodzaj odpadu
        /// </summary>
        public String RodzajOdpadu { get; set; }
        /// <summary>
        /// Masa pojazdu
        /// </summary>
        public Decimal MasaPojazdu { get; set; }
        /// <summary>
        /// Masa własna pojazdu
        /// </summary>
        public Decimal MasaWlasna { get; set; }
        /// <summary>
        /// Cena netto
        /// </summary>
        public Decimal CenaNetto { get; set; }
        /// <summary>
        /// Wartość netto
        /// </summary>
        public Decimal WartoscNetto { get; set; }

        /// <summary>
        /// Nazwa właściciela pojazdu
        /// </summary>
        public String WlascicielNazwa { get; set; }
        /// <summary>
        /// Ulica właściciela pojazdu
        /// </summary>
        public String WlascicielUlica { get; set; }
        /// <summary>
        /// Lokal właściciela pojazdu
        /// </summary>
        public String WlascicielLokal { get; set; }
        /// <summary>
        /// Kod pocztowy właściciela pojazdu
        /// </summary>
        public String WlascicielKodPocztowy { get; set; }
        /// <summary>
        /// Miasto właściciela pojazdu
        /// </summary>
        public String WlascicielMiasto { get; set; }
        /// <summary>
        /// Obywatelstwo właściciela pojazdu
        /// </summary>
        public String WlascicielObywatelstwo { get; set; }
        /// <summary>
        /// Nazwa osoby upoważnionej
        /// </summary>
        public String UpowaznionyNazwa { get; set; }
        /// <summary>
        /// Ulica osoby upoważnionej
        /// </summary>
        public String UpowaznionyUlica { get; set; }
        /// <summary>
        /// Lokal osoby upoważnionej
        /// </summary>
        public String UpowaznionyLokal { get; set; }
        /// <summary>
        /// Kod pocztowy osoby upoważnionej
        /// </summary>
        public String UpowaznionyKodPocztowy { get; set; }
        /// <summary>
        /// Miasto osoby upoważnionej
        /// </summary>
        public String UpowaznionyMiasto { get; set; }
        /// <summary>
        /// Obywatelstwo osoby upoważnonej
        /// </summary>
        public String UpowaznionyObywatelstwo { get; set; }

        /// <summary>
        /// Rok produkcji
        /// </summary>
        public int RokProdukcji { get; set; }
        /// <summary>
        /// Kategoria pojazdu
        /// </summary>
        public String Kategoria { get; set; }
        /// <summary>
        /// Czy podlegajacy ustawie
        /// </summary>
        public Boolean PodlegajacyUstawie { get; set; }
        /// <summary>
        /// PESEL właściciela
        /// </summary>
        public String WlascicielPesel { get; set; }
        /// <summary>
        /// Wystawiający
        /// </summary>
        public String Wystawiajacy { get; set; }
        /// <summary>
        /// Nr dowodu osobistego właściciela
        /// </summary>
        public String WlascicielDowodOsobisty { get; set; }
        /// <summary>
        /// Typ właściciela
        /// </summary>
        public int WlascicielTyp { get; set; }
        /// <summary>
        /// Rodzaj paliwa
        /// </summary>
        public String RodzajPaliwa { get; set; }
        /// <summary>
        /// Rodzaj masy
        /// </summary>
        public String RodzajMasy { get; set; }
        /// <summary>
        /// Czy nowy obiekt
        /// </summary>
        [NonPersistent]
        public Boolean Nowy { get; set; }
        /// <summary>
        /// Czy podlegajacy ustawie - opis
        /// </summary>
        [NonPersistent]
        public String PodlegajacyUstawieOpis
        {
            // Display-only text derived from PodlegajacyUstawie. Being NonPersistent, it creates
            // no column and always reflects the current flag value.
            get
            {
                // True maps to "Tak" and false to "Nie"; there is no third state because the flag
                // is a plain Boolean.
                if (PodlegajacyUstawie)
                {
                    return "Tak";
                }
                else
                {
                    return "Nie";
                }
            }
        }
        /// <summary>
        /// Czy kompletny - opis
        /// </summary>
        [NonPersistent]
        public String KompletnyOpis
        {
            // Same "Tak"/"Nie" mapping for Kompletny, the flag that also selects the number mask
            // in OnSaving and the report layout in Drukuj.
            get
            {
                if(Kompletny)
                {
                    return "Tak";
                }
                else
                {
                    return "Nie";
                }
            }
        }

        #region Drukowanie
        /// <summary>
        /// When podglad is true, one on-screen preview is shown; when false, copies are sent to the
        /// printer. Both branches fill their report in the same order. The incomplete branch uses
        /// WydrukPrzyjecieNiekompletnegoPojazdu and the complete branch WydrukDemontazPojazdu. They
        /// differ in watermark layering and in how the contract line is written, so a wording
        /// change in one branch must be repeated in the other.
        /// </summary>
        public void Drukuj(bool podglad)
        {
            if (!Kompletny)  //Przyjecie niekompletnego pojazdu
            {
                // Settings are read on each print, so changes to copy count or logo path take
                // effect at the next call.
                KonfiguracjaUstawien konfiguracja = KonfiguracjaUstawien.PobierzDane();

                // A copy count of 0 is treated as 3 for this run. The value is set on the loaded
                // settings object, and no Save follows in this method. The count matters only when
                // printing, not in preview.
                if(konfiguracja.Stacja_Zaswiadczenie_IloscWydrukow == 0)
                {
                    konfiguracja.Stacja_Zaswiadczenie_IloscWydrukow = 3;
                }

                // A new report instance is built on every call, so labels still hold their
                // design-time placeholders, such as %PUNKT_ZBIERANIA% and %WARTOSC%, when Replace
                // runs on them.
                WydrukPrzyjecieNiekompletnegoPojazdu wydruk = new WydrukPrzyjecieNiekompletnegoPojazdu();

                // An empty printer setting leaves the report's own default printer. The same
                // setting is passed to Print in the copy loop.
                if (!String.IsNullOrEmpty(Zaswiadczenia.Properties.Settings.Default.NazwaDrukarki))
                {
                    wydruk.PrinterName = Zaswiadczenia.Properties.Settings.Default.NazwaDrukarki;
                }

                // The RichEditControl is used only as an HTML-to-RTF converter. Each HtmlText
                // assignment replaces its whole content, and RtfText is read straight after. Every
                // HtmlText/Rtf pair must therefore stay adjacent and in this order, or a label
                // would receive the previous fragment.
                DevExpress.XtraRichEdit.RichEditControl edytor = new DevExpress.XtraRichEdit.RichEditControl();

                // In demo mode, watermark text is added; in this layout ShowBehind keeps the
                // report's default.
                if (Moduly.TrybDemo)
                {
                    wydruk.Watermark.Text = "WERSJA DEMONSTRACYJNA";
                }

                // The company stamp settings supply the stamp block, the header sentence and the
                // city printed next to the date.
                UstawieniaPieczatki ustawieniaFirmy = UstawieniaPieczatki.PobierzDane();

                // The stamp is five CRLF-separated lines: name, full address, NIP, REGON and
                // phone.
                wydruk.PieczatkaFirmy.Text = String.Format("{0}\r\n{1}\r\nNIP: {2}\r\nREGON: {3}\r\nTel.: {4}",
                    ustawieniaFirmy.Nazwa, ustawieniaFirmy.PelnyAdres,ustawieniaFirmy.NIP,ustawieniaFirmy.REGON,ustawieniaFirmy.Telefon);

                wydruk.NumerDokumentu.Text = this.Numer;
                // The placeholder takes MiejsceProwadzeniaDzialanosci when it is set, otherwise
                // the one-line full address.
                wydruk.PunktZbierania.Text = wydruk.PunktZbierania.Text.Replace("%PUNKT_ZBIERANIA%", !String.IsNullOrEmpty(ustawieniaFirmy.MiejsceProwadzeniaDzialanosci)?ustawieniaFirmy.MiejsceProwadzeniaDzialanosci:ustawieniaFirmy.PelnyAdresWiersz);

                // The branch city wins over the main city whenever it is not empty.
                if (String.IsNullOrEmpty(ustawieniaFirmy.MiastoOddzialu))
                {
                    wydruk.Miasto.Text = ustawieniaFirmy.Miasto;
                }
                else
                {
                    wydruk.Miasto.Text = ustawieniaFirmy.MiastoOddzialu;
                }

                wydruk.DataWystawienia.Text = this.DataWystawienia.ToShortDateString();
                wydruk.Wystawiajacy.Text = this.Wystawiajacy;

                // The bold markup and Arial 10pt style survive the conversion to RTF, which is why
                // these fields are written as Rtf rather than Text.
                edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">jako: <b>{0}</b>, <b>{1}</b>, REGON: <b>{2}</b></span>",
                ustawieniaFirmy.Nazwa, ustawieniaFirmy.PelnyAdresWiersz,ustawieniaFirmy.REGON);

                wydruk.DaneFirmy.Rtf = edytor.RtfText;

                // The station type decides the activity wording. For a dismantling station, the
                // contract line is hidden. For a collection point, it names the contract partner
                // from Ustawienia_DaneStacji. The commentary label stays hidden in both cases.
                if (ustawieniaFirmy.RodzajDzialalnosci == (int)TypDzialalnosciStacji.StacjaDemontazu)
                {
                    wydruk.PunktZbierania_Umowa.Visible = false;
                    wydruk.PunktZbierania_Umowa_Komentarz.Visible = false;
                    wydruk.RodzajDzialalnosci.Text = "prowadząc stację demontażu pojazdu w:";
                }
                else
                {
                    wydruk.PunktZbierania_Umowa.Visible = true;
                    wydruk.PunktZbierania_Umowa_Komentarz.Visible = false;
                    wydruk.RodzajDzialalnosci.Text = "prowadząc punkt zbierania pojazdów w:";

                    Ustawienia_DaneStacji umowa = Ustawienia_DaneStacji.PobierzDane();

                    // In this layout the contract sentence is plain label text with no bold parts,
                    // unlike the complete-vehicle layout.
                    wydruk.PunktZbierania_Umowa.Text = String.Format("i umowy zawartej z: {0}, {1}, REGON: {2}",
                        umowa.Nazwa, umowa.PelnyAdresWiersz,umowa.REGON);
                }

                // The logo path from settings is loaded with Image.FromFile. A path that cannot be
                // read makes that call throw, which ends Drukuj before anything is shown or
                // printed.
                if (!String.IsNullOrEmpty(konfiguracja.LogoFirmy))
                {
                    wydruk.LogoFirmy.Image = System.Drawing.Image.FromFile(konfiguracja.LogoFirmy);
                }

                // zezwolenie stays empty unless the active decision's type matches one of the
                // known wordings. In that case only the issuer's name and address are printed in
                // the block.
                String zezwolenie = "";
                UstawieniaDaneStacjiDecyzja decyzja = UstawieniaDaneStacjiDecyzja.PobierzAktywna();

                if (decyzja != null)
                {
                    // Each test compares the lowercased decision type against an exact text. For
                    // example, "Zezwolenie w zakresie zbierania odpadów" matches the first branch.
                    // Of the gospodarka-odpadami types, the permit also accepts one trailing space
                    // and the integrated permit is trimmed first; the others must match exactly.
                    if (decyzja.RodzajDecyzji.ToLower().Equals("zezwolenie w zakresie zbierania odpadów"))
                    {
                        zezwolenie = String.Format("oraz działając na podstawie zezwolenia <b>{0}</b>  w zakresie zbierania odpadów wydanego przez ", decyzja.NumerDecyzji);
                    }
                    else if (decyzja.RodzajDecyzji.ToLower().Equals("pozwolenie zintegrowane w zakresie zbierania odpadów"))
                    {
                        zezwolenie = String.Format("oraz działając na podstawie pozwolenia zintegrowanego <b>{0}</b> w zakresie zbierania odpadów wydanego przez ", decyzja.NumerDecyzji);
                    }

                    else if (decyzja.RodzajDecyzji.ToLower().Equals("decyzja w zakresie zbierania odpadów"))
                    {
                        zezwolenie = String.Format("oraz działając na podstawie decyzji <b>{0}</b> w zakresie zbierania odpadów wydanej przez ", decyzja.NumerDecyzji);
                    }
                    else if (decyzja.RodzajDecyzji.ToLower().Equals("zezwolenie w zakresie gospodarki odpadami") || decyzja.RodzajDecyzji.ToLower().Equals("zezwolenie w zakresie gospodarki odpadami "))
                    {
                        zezwolenie = String.Format("oraz działając na podstawie zezwolenia <b>{0}</b> w zakresie gospodarki odpadami wydanego przez ", decyzja.NumerDecyzji);
                    }
                    else if (decyzja.RodzajDecyzji.ToLower().Trim().Equals("pozwolenie zintegrowane w zakresie gospodarki odpadami"))
                    {
                        zezwolenie = String.Format("oraz działając na podstawie pozwolenia zintegrowanego <b>{0}</b> w zakresie gospodarki odpadami wydanego przez ", decyzja.NumerDecyzji);
                    }
                    else if (decyzja.RodzajDecyzji.ToLower().Equals("decyzja w zakresie gospodarki odpadami"))
                    {
                        zezwolenie = String.Format("oraz działając na podstawie decyzji <b>{0}</b> w zakresie gospodarki odpadami wydanej przez ", decyzja.NumerDecyzji);
                    }

                    // The lead-in sentence, which already bolds the decision number, is followed
                    // on a new line by the issuer's name and address, centred and bold.
                    edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">{0} <br/><div style=\"text-align:center\"><b>{1} {2}</b></div></span>",
                        zezwolenie, decyzja.Nazwa, decyzja.PelnyAdresWiersz);

                    wydruk.Zezwolenie.Rtf = edytor.RtfText;
                }
                else
                {
                    // With no active decision, the block still gets written, as an empty centred
                    // bold line, so no design-time text remains in that field.
                    edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">{0} <br/><div style=\"text-align:center\"><b>{1} {2}</b></div></span>",
                        zezwolenie, "", "");

                    wydruk.Zezwolenie.Rtf = edytor.RtfText;
                }

                // Points 1 to 8 follow the numbered items of the certificate. Each point goes into
                // its own RTF label, converted one at a time.
                edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">1. Numer rejestracyjny pojazdu: <b>{0}</b></span>",
                    this.NumerRejestracyjny);
                wydruk.NumerRejestracyjny.Rtf = edytor.RtfText;

                edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">2. Marka <b>{0}</b>, typ (jeżeli występuje) <b>{1}</b>, model <b>{2}</b></span>",
                    this.Marka, this.Typ, this.Model);
                wydruk.MarkaPojazdu.Rtf = edytor.RtfText;

                edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">3. Numer VIN albo numer nadwozia, podwozia lub ramy: <b>{0}</b></span>",
                    this.NumerVIN);
                wydruk.NumerVIN.Rtf = edytor.RtfText;

                // Mass is divided by 1000 and shown with three decimals: a MasaPojazdu of 1250
                // prints as 1.250, with separators from the current culture. Decimal division
                // keeps the fraction.
                edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">4. Masa pojazdu wycofanego z eksploatacji: <b>{0:n3}</b></span>",
                    this.MasaPojazdu / 1000);
                wydruk.MasaPojazdu.Rtf = edytor.RtfText;

                edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">5. Znak wyróżniający państwa, w którym pojazd został zarejestrowany: <b>{0}</b></span>",
                    this.ZnakPanstwa);
                wydruk.ZnakPanstwa.Rtf = edytor.RtfText;

                edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">6. Właściciel pojazdu: <b>{0}</b></span>",
                    this.WlascicielNazwa);
                wydruk.Wlasciciel.Rtf = edytor.RtfText;

                // The owner's address is centred: street and unit, then postcode and city, then
                // citizenship. Empty fields simply leave gaps between the separators.
                edytor.HtmlText = String.Format("<div style=\"text-align:center\"><span style=\"font-family:Arial; font-size:10pt\"><b>{0} {1}, {2} {3}</b>, obywatelstwo <b>{4}</b></span></div>",
                    this.WlascicielUlica, this.WlascicielLokal, this.WlascicielKodPocztowy, this.WlascicielMiasto, this.WlascicielObywatelstwo);
                wydruk.WlascicielAdres.Rtf = edytor.RtfText;

                // The authorised-person block is filled only when a name is set. Otherwise the
                // %WARTOSC% placeholder is removed from the point-7 label's design text, and
                // dotted blanks are printed for filling in by hand.
                if (!string.IsNullOrEmpty(this.UpowaznionyNazwa))
                {
                    edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">7. Osoba upoważniona przez właściciela (jeżeli występuje): <b>{0}</b></span>",
                        this.UpowaznionyNazwa);
                    wydruk.Upowazniony.Rtf = edytor.RtfText;

                    edytor.HtmlText = String.Format("<div style=\"text-align:center\"><span style=\"font-family:Arial; font-size:10pt\"><b>{0} {1}, {2} {3}</b>, obywatelstwo <b>{4}</b></span></div>",
                    this.UpowaznionyUlica, this.UpowaznionyLokal, this.UpowaznionyKodPocztowy, this.UpowaznionyMiasto, this.UpowaznionyObywatelstwo);
                    wydruk.UpowaznionyAdres.Rtf = edytor.RtfText;
                }
                else
                {
                    wydruk.Upowazniony.Text = wydruk.Upowazniony.Text.Replace("%WARTOSC%", "");
                    edytor.HtmlText = "<div style=\"text-align:center\"><span style=\"font-family:Arial; font-size:10pt\">..............................., obywatelstwo ..........................</div></span>";
                    wydruk.UpowaznionyAdres.Rtf = edytor.RtfText;
                }

                // The statement repeats the registration document, the vehicle card, the plate
                // count and the registration number.
                edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">oraz oświadczam, że unieważniłem dowód rejestracyjny - seria i numer <b>{0}</b>, kartę pojazdu, jeżeli była wydana - seria i numer <b>{1}</b>, oraz tablice rejestracyjne, sztuk <b>{2}</b>, o numerze rejestracyjnym <b>{3}</b> przyjętego pojazdu.</span>",
                    this.DowodRejestracyjny, this.KartaPojazdu, this.LiczbaTablic, this.NumerRejestracyjny);
                wydruk.Oswiadczenie.Rtf = edytor.RtfText;

                // A null Uwagi becomes empty text, and CRLF becomes <br/> so that line breaks
                // entered by the user survive the HTML conversion.
                edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">8. Uwagi przedsiębiorcy: <b>{0}</b></span>",
                    (this.Uwagi ?? "").Replace("\r\n", "<br/>"));
                wydruk.Uwagi.Rtf = edytor.RtfText;

                // The preview shows the report once, with the copy-number label as designed, since
                // no number is assigned on this path.
                if(podglad)
                {
                    new DevExpress.XtraReports.UI.ReportPrintTool(wydruk);
                    wydruk.ShowPreview();
                }
                else
                {
                    // Each pass sets the copy number from 1 to N and calls CreateDocument again,
                    // so the pages are rebuilt with the new number before a fresh ReportPrintTool
                    // prints them. With the default count of 3, copies 1, 2 and 3 go out as three
                    // separate Print calls.
                    for (int i = 0; i < konfiguracja.Stacja_Zaswiadczenie_IloscWydrukow; i++)
                    {
                        //Tworzymy kopię dokumentu
                        wydruk.NumerKopii.Text = (i + 1).ToString();
                        wydruk.CreateDocument();

                        DevExpress.XtraReports.UI.ReportPrintTool rpt = new DevExpress.XtraReports.UI.ReportPrintTool(wydruk);
                        rpt.Print(Zaswiadczenia.Properties.Settings.Default.NazwaDrukarki);
                    }
                }
                
            }
            else  //Przyjecie kompletnego pojazdu
            {
                // The complete-vehicle branch repeats the steps of the incomplete branch with the
                // WydrukDemontazPojazdu layout, including treating a copy count of 0 as 3 for this
                // run.
                KonfiguracjaUstawien konfiguracja = KonfiguracjaUstawien.PobierzDane();

                if (konfiguracja.Stacja_Zaswiadczenie_IloscWydrukow == 0)
                {
                    konfiguracja.Stacja_Zaswiadczenie_IloscWydrukow = 3;
                }

                WydrukDemontazPojazdu wydruk = new WydrukDemontazPojazdu();

                if(!String.IsNullOrEmpty(Zaswiadczenia.Properties.Settings.Default.NazwaDrukarki))
                {
                    wydruk.PrinterName = Zaswiadczenia.Properties.Settings.Default.NazwaDrukarki;
                }

                DevExpress.XtraRichEdit.RichEditControl edytor = new DevExpress.XtraRichEdit.RichEditControl();

                if (Moduly.TrybDemo)
                {
                    wydruk.Watermark.Text = "WERSJA DEMONSTRACYJNA";
                    // ShowBehind set to false draws the demo watermark over the printed content
                    // rather than behind it.
                    wydruk.Watermark.ShowBehind = false;
                }

                UstawieniaPieczatki ustawieniaFirmy = UstawieniaPieczatki.PobierzDane();

                wydruk.PieczatkaFirmy.Text = String.Format("{0}\r\n{1}\r\nNIP: {2}\r\nREGON: {3}\r\nTel.: {4}",
                    ustawieniaFirmy.Nazwa, ustawieniaFirmy.PelnyAdres, ustawieniaFirmy.NIP, ustawieniaFirmy.REGON, ustawieniaFirmy.Telefon);

                wydruk.NumerDokumentu.Text = this.Numer;
                // The same placeholder replacement as the incomplete layout: the business location
                // if set, otherwise the one-line full address.
                wydruk.PunktZbierania.Text = wydruk.PunktZbierania.Text.Replace("%PUNKT_ZBIERANIA%", !String.IsNullOrEmpty(ustawieniaFirmy.MiejsceProwadzeniaDzialanosci)?ustawieniaFirmy.MiejsceProwadzeniaDzialanosci:ustawieniaFirmy.PelnyAdresWiersz);
                if (String.IsNullOrEmpty(ustawieniaFirmy.MiastoOddzialu))
                {
                    wydruk.Miasto.Text = ustawieniaFirmy.Miasto;
                }
                else
                {
                    wydruk.Miasto.Text = ustawieniaFirmy.MiastoOddzialu;
                }

                wydruk.DataWystawienia.Text = this.DataWystawienia.ToShortDateString();
                wydruk.Wystawiajacy.Text = this.Wystawiajacy;

                edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">jako: <b>{0}</b>, <b>{1}</b>, REGON: <b>{2}</b></span>",
                ustawieniaFirmy.Nazwa, ustawieniaFirmy.PelnyAdresWiersz, ustawieniaFirmy.REGON);

                wydruk.DaneFirmy.Rtf = edytor.RtfText;

                // In this layout the contract line sits in PunktZbierania_Umowa_Kontener, so
                // showing or hiding that container controls the whole line.
                if (ustawieniaFirmy.RodzajDzialalnosci == (int)TypDzialalnosciStacji.StacjaDemontazu)
                {
                    wydruk.PunktZbierania_Umowa_Kontener.Visible = false;
                    wydruk.PunktZbierania_Umowa_Komentarz.Visible = false;
                    wydruk.RodzajDzialalnosci.Text = "prowadząc stację demontażu pojazdu w:";
                }
                else
                {
                    Ustawienia_DaneStacji umowa = Ustawienia_DaneStacji.PobierzDane();
                    wydruk.PunktZbierania_Umowa_Kontener.Visible = true;
                    wydruk.PunktZbierania_Umowa_Komentarz.Visible = false;
                    wydruk.RodzajDzialalnosci.Text = "prowadząc punkt zbierania pojazdów w:";

                    // Here the contract sentence is RTF, with bold partner name, address and
                    // REGON, written into PunktZbierania_Umowa inside the container.
                    edytor.HtmlText = String.Format("i umowy zawartej z: <span style=\"font-family:Arial; font-size:10pt\"><b>{0}</b>, <b>{1}</b>, <b>REGON: {2}</b></span>",
     umowa.Nazwa, umowa.PelnyAdresWiersz, umowa.REGON);

                    wydruk.PunktZbierania_Umowa.Rtf = edytor.RtfText;
                }

                if (!String.IsNullOrEmpty(konfiguracja.LogoFirmy))
                {
                    // The same Image.FromFile load as the incomplete branch; an unreadable path
                    // stops the print here too.
                    wydruk.LogoFirmy.Image = System.Drawing.Image.FromFile(konfiguracja.LogoFirmy);
                }

                String zezwolenie = "";
                UstawieniaDaneStacjiDecyzja decyzja = UstawieniaDaneStacjiDecyzja.PobierzAktywna();

                if (decyzja != null)
                {
                    // Decision types are matched exactly as in the incomplete branch, with the
                    // same trailing-space and trim exceptions.
                    if (decyzja.RodzajDecyzji.ToLower().Equals("zezwolenie w zakresie zbierania odpadów"))
                    {
                        zezwolenie = String.Format("oraz działając na podstawie zezwolenia <b>{0}</b> w zakresie zbierania odpadów wydanego przez ", decyzja.NumerDecyzji);
                    }
                    else if (decyzja.RodzajDecyzji.ToLower().Equals("pozwolenie zintegrowane w zakresie zbierania odpadów"))
                    {
                        zezwolenie = String.Format("oraz działając na podstawie pozwolenia zintegrowanego <b>{0}</b> w zakresie zbierania odpadów wydanego przez ", decyzja.NumerDecyzji);
                    }
                    else if (decyzja.RodzajDecyzji.ToLower().Equals("decyzja w zakresie zbierania odpadów"))
                    {
                        zezwolenie = String.Format("oraz działając na podstawie decyzji <b>{0}</b> w zakresie zbierania odpadów wydanej przez ", decyzja.NumerDecyzji);
                    }
                    else if (decyzja.RodzajDecyzji.ToLower().Equals("zezwolenie w zakresie gospodarki odpadami") || decyzja.RodzajDecyzji.ToLower().Equals("zezwolenie w zakresie gospodarki odpadami "))
                    {
                        zezwolenie = String.Format("oraz działając na podstawie zezwolenia <b>{0}</b> w zakresie gospodarki odpadami wydanego przez ", decyzja.NumerDecyzji);
                    }
                    else if (decyzja.RodzajDecyzji.ToLower().Trim().Equals("pozwolenie zintegrowane w zakresie gospodarki odpadami"))
                    {
                        zezwolenie = String.Format("oraz działając na podstawie pozwolenia zintegrowanego <b>{0}</b> w zakresie gospodarki odpadami wydanego przez ", decyzja.NumerDecyzji);
                    }
                    else if (decyzja.RodzajDecyzji.ToLower().Equals("decyzja w zakresie gospodarki odpadami"))
                    {
                        zezwolenie = String.Format("oraz działając na podstawie decyzji <b>{0}</b> w zakresie gospodarki odpadami wydanego przez ", decyzja.NumerDecyzji);
                    }
                    edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">{0} <br/><div style=\"text-align:center\"><b>{1} {2}</b></div></span>",
                        zezwolenie, decyzja.Nazwa, decyzja.PelnyAdresWiersz);

                    wydruk.Zezwolenie.Rtf = edytor.RtfText;
                }
                else
                {
                    edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">{0} <br/><div style=\"text-align:center\"><b>{1} {2}</b></div></span>",
                        zezwolenie, "", "");

                    wydruk.Zezwolenie.Rtf = edytor.RtfText;
                }

                edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">1. Numer rejestracyjny pojazdu: <b>{0}</b></span>",
                    this.NumerRejestracyjny);
                wydruk.NumerRejestracyjny.Rtf = edytor.RtfText;

                edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">2. Marka <b>{0}</b>, typ (jeżeli występuje) <b>{1}</b>, model <b>{2}</b></span>",
                    this.Marka, this.Typ, this.Model);
                wydruk.MarkaPojazdu.Rtf = edytor.RtfText;

                edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">3. Numer VIN albo numer nadwozia, podwozia lub ramy: <b>{0}</b></span>",
                    this.NumerVIN);
                wydruk.NumerVIN.Rtf = edytor.RtfText;

                // The same mass conversion as above: the value is divided by 1000 and formatted
                // with three decimals.
                edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">4. Masa pojazdu wycofanego z eksploatacji: <b>{0:n3}</b></span>",
                    this.MasaPojazdu / 1000);
                wydruk.MasaPojazdu.Rtf = edytor.RtfText;

                edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">5. Znak wyróżniający państwa, w którym pojazd został zarejestrowany: <b>{0}</b></span>",
                    this.ZnakPanstwa);
                wydruk.ZnakPanstwa.Rtf = edytor.RtfText;

                edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">6. Właściciel pojazdu: <b>{0}</b></span>",
                    this.WlascicielNazwa);
                wydruk.Wlasciciel.Rtf = edytor.RtfText;

                edytor.HtmlText = String.Format("<div style=\"text-align:center\"><span style=\"font-family:Arial; font-size:10pt\"><b>{0} {1}, {2} {3}</b>, obywatelstwo <b>{4}</b></span></div>",
                    this.WlascicielUlica, this.WlascicielLokal, this.WlascicielKodPocztowy, this.WlascicielMiasto, this.WlascicielObywatelstwo);
                wydruk.WlascicielAdres.Rtf = edytor.RtfText;

                // As in the incomplete layout, a missing authorised-person name leaves dotted
                // blanks instead of an address.
                if (!string.IsNullOrEmpty(this.UpowaznionyNazwa))
                {
                    edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">7. Osoba upoważniona przez właściciela (jeżeli występuje): <b>{0}</b></span>",
                        this.UpowaznionyNazwa);
                    wydruk.Upowazniony.Rtf = edytor.RtfText;

                    edytor.HtmlText = String.Format("<div style=\"text-align:center\"><span style=\"font-family:Arial; font-size:10pt\"><b>{0} {1}, {2} {3}</b>, obywatelstwo <b>{4}</b></span></div>",
                    this.UpowaznionyUlica, this.UpowaznionyLokal, this.UpowaznionyKodPocztowy, this.UpowaznionyMiasto, this.UpowaznionyObywatelstwo);
                    wydruk.UpowaznionyAdres.Rtf = edytor.RtfText;
                }
                else
                {
                    wydruk.Upowazniony.Text = wydruk.Upowazniony.Text.Replace("%WARTOSC%", "");
                    edytor.HtmlText = "<div style=\"text-align:center\"><span style=\"font-family:Arial; font-size:10pt\">..............................., obywatelstwo ..........................</div></span>";
                    wydruk.UpowaznionyAdres.Rtf = edytor.RtfText;
                }

                edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">oraz oświadczam, że unieważniłem dowód rejestracyjny - seria i numer <b>{0}</b>, kartę pojazdu, jeżeli była wydana - seria i numer <b>{1}</b>, oraz tablice rejestracyjne, sztuk <b>{2}</b>, o numerze rejestracyjnym <b>{3}</b> przyjętego pojazdu.</span>",
                    this.DowodRejestracyjny, this.KartaPojazdu, this.LiczbaTablic, this.NumerRejestracyjny);
                wydruk.Oswiadczenie.Rtf = edytor.RtfText;

                // Remarks are null-safe, and their line breaks are kept as <br/> before
                // conversion.
                edytor.HtmlText = String.Format("<span style=\"font-family:Arial; font-size:10pt\">8. Uwagi przedsiębiorcy: <b>{0}</b></span>",
                    (this.Uwagi ?? "").Replace("\r\n", "<br/>"));
                wydruk.Uwagi.Rtf = edytor.RtfText;

                if (podglad)
                {
                    new DevExpress.XtraReports.UI.ReportPrintTool(wydruk);
                    wydruk.ShowPreview();
                }
                else
                {
                    // The same copy loop: numbered copies 1 to N, each rebuilt with CreateDocument
                    // and printed to the printer from settings.
                    for (int i = 0; i < konfiguracja.Stacja_Zaswiadczenie_IloscWydrukow; i++)
                    {
                        //Tworzymy kopię dokumentu
                        wydruk.NumerKopii.Text = (i + 1).ToString();
                        wydruk.CreateDocument();

                        DevExpress.XtraReports.UI.ReportPrintTool rpt = new DevExpress.XtraReports.UI.ReportPrintTool(wydruk);
                        rpt.Print(Zaswiadczenia.Properties.Settings.Default.NazwaDrukarki);
                    }
                }
            }
        }
        #endregion
    }
}
