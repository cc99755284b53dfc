/*
 * Drives a WinForms/DevExpress form that creates or edits one vehicle intake document
 * (PrzyjeciePojazdu) stored through XPO's default session. When the form is shown it either fills
 * defaults for a new record or reloads the given record and copies every property into its editor.
 * Picker dialogs fill the vehicle, category, waste code and remarks fields. The OK button copies
 * the editors back inside a transaction, saves the document and adds a DefinicjaPojazdu when none
 * matches the vehicle data. The print buttons copy the editors through ZapiszDane and print; only
 * one of them saves first. The waste code lives in two string fields rather than in an editor, so
 * each path that changes or saves it goes through those fields.
 */
using System;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraLayout;
using DevExpress.Data.Filtering;
using DevExpress.Xpo;
using Allemex.Dodatki;

namespace Zaswiadczenia
{
	public partial class PrzyjeciePojazdu_Okno : XtraForm
	{
		/// <summary>
		/// Container for designer-created components; Dispose releases it when it is not null.
		/// </summary>
		private System.ComponentModel.IContainer components;
		private LayoutControl layoutControl1;
		private TextEdit UpowaznionyPesel;
		private TextEdit UpowaznionyDowod;
		private HyperLinkEdit Link_WstawKomentarz;
		private SimpleButton PrzyciskZapiszKontrahenta;
		private HyperLinkEdit Link_DodatkoweDane;
		private ComboBoxEdit Wlasciciel_Typ;
		private TextEdit upowazniony_szukaj;
		private TextEdit wlasciciel_szukaj;
		private TextEdit Wlasciciel_DowodOsobisty;
		private MemoEdit Notatka;
		private TextEdit Pesel;
		private HyperLinkEdit Link_WybierzKategorie;
		private TextEdit Wystawiajacy;
		private SimpleButton PrzyciskZapiszDrukuj;
		private CheckEdit PodlegajacyUstawie;
		private TextEdit upowazniony_obywatelstwo;
		private TextEdit wlasciciel_obywatelstwo;
		private SimpleButton PrzyciskDrukuj;
		private SimpleButton PrzyciskDrukujDokumenty;
		private CheckEdit kompletny;
		private TextEdit dowod_rejestracyjny;
		private TextEdit pojazd_kategoria;
		private CalcEdit pojazd_rok_produkcji;
		private HyperLinkEdit Kontener_kod_odpadu;
		private CalcEdit pojazd_wartosc;
		private CalcEdit pojazd_masa_biezaca;
		private CalcEdit pojazd_masa_wlasna;
		private TextEdit pojazd_typ;
		private TextEdit pojazd_model;
		private TextEdit pojazd_marka;
		private HyperLinkEdit link_wybierz_pojazd;
		private SpinEdit liczba_tablic;
		private TextEdit karta_pojazdu;
		private TextEdit upowazniony_miasto;
		private TextEdit upowazniony_kod_pocztowy;
		private MemoEdit uwagi;
		private TextEdit upowazniony_lokal;
		private TextEdit upowazniony_ulica;
		private TextEdit upowazniony_nazwa;
		private TextEdit wlasciciel_nazwa;
		private TextEdit wlasciciel_miasto;
		private TextEdit wlasciciel_kod_pocztowy;
		private TextEdit wlasciciel_lokal;
		private TextEdit wlasciciel_ulica;
		private TextEdit znak_panstwa;
		private TextEdit numer_vin;
		private TextEdit numer_rejestracyjny;
		private DateEdit DataWystawienia;
		private HyperLinkEdit link_seria_dokumentow;
		private SimpleButton PrzyciskAnuluj;
		private SimpleButton PrzyciskOK;
		private TextEdit Numer;
		private LayoutControlGroup layoutControlGroup1;
		private EmptySpaceItem emptySpaceItem2;
		private EmptySpaceItem emptySpaceItem3;
		private LayoutControlItem layoutControlItem1;
		private LayoutControlItem layoutControlItem2;
		private LayoutControlGroup layoutControlGroup5;
		private LayoutControlItem layoutControlItem14;
		private LayoutControlItem layoutControlItem15;
		private LayoutControlItem layoutControlItem16;
		private LayoutControlItem layoutControlItem17;
		private LayoutControlItem layoutControlItem18;
		private LayoutControlItem layoutControlItem41;
		private LayoutControlItem layoutControlItem47;
		private LayoutControlItem layoutControlItem8;
		private EmptySpaceItem emptySpaceItem8;
		private LayoutControlItem layoutControlItem10;
		private LayoutControlItem layoutControlItem12;
		private LayoutControlItem layoutControlItem13;
		private LayoutControlGroup layoutControlGroup6;
		private LayoutControlItem layoutControlItem19;
		private LayoutControlItem layoutControlItem20;
		private LayoutControlItem layoutControlItem21;
		private LayoutControlItem layoutControlItem22;
		private LayoutControlItem layoutControlItem23;
		private LayoutControlItem layoutControlItem42;
		private EmptySpaceItem emptySpaceItem7;
		private LayoutControlItem layoutControlItem11;
		private LayoutControlItem layoutControlItem50;
		private LayoutControlItem layoutControlItem51;
		private LayoutControlGroup layoutControlGroup9;
		private EmptySpaceItem emptySpaceItem1;
		private LayoutControlItem layoutControlItem3;
		private LayoutControlItem kontener_link_seria_dokumentow;
		private LayoutControlItem layoutControlItem4;
		private LayoutControlGroup layoutControlGroup2;
		private LayoutControlGroup layoutControlGroup7;
		private LayoutControlItem layoutControlItem6;
		private LayoutControlItem layoutControlItem36;
		private LayoutControlItem layoutControlItem39;
		private LayoutControlItem layoutControlItem30;
		private LayoutControlItem layoutControlItem37;
		private LayoutControlItem layoutControlItem31;
		private LayoutControlItem layoutControlItem32;
		private LayoutControlItem layoutControlItem33;
		private LayoutControlItem layoutControlItem28;
		private LayoutControlItem layoutControlItem29;
		private LayoutControlItem layoutControlItem43;
		private LayoutControlItem layoutControlItem46;
		/// <summary>
		/// Its Text shows the mass ratio computed by PrzeliczMasy; it displays output and holds no
		/// input.
		/// </summary>
		private EmptySpaceItem masa_info;
		private LayoutControlGroup layoutControlGroup3;
		private LayoutControlItem layoutControlItem7;
		private LayoutControlItem layoutControlItem25;
		private LayoutControlItem layoutControlItem24;
		private LayoutControlItem layoutControlItem9;
		private LayoutControlItem layoutControlItem38;
		private LayoutControlItem NumerVIN_Etykieta;
		private EmptySpaceItem emptySpaceItem10;
		private LayoutControlItem Kontener_Link_DodatkoweDane;
		private LayoutControlItem layoutControlItem40;
		private LayoutControlItem layoutControlItem27;
		private LayoutControlItem layoutControlItem44;
		private EmptySpaceItem emptySpaceItem5;
		private LayoutControlItem layoutControlItem45;
		private EmptySpaceItem emptySpaceItem6;
		private LayoutControlGroup layoutControlGroup8;
		private LayoutControlItem layoutControlItem34;
		/// <summary>
		/// Shows the waste code and its description on two lines; it is display only, and the
		/// values that get saved come from kod_odpadu and rodzaj_odpadu.
		/// </summary>
		private EmptySpaceItem KodOdpadu_Info;
		private EmptySpaceItem emptySpaceItem4;
		private LayoutControlItem layoutControlItem49;
		private TabbedControlGroup tabbedControlGroup1;
		private LayoutControlGroup layoutControlGroup4;
		private LayoutControlItem layoutControlItem26;
		private LayoutControlGroup layoutControlGroup10;
		private LayoutControlItem layoutControlItem48;
		private EmptySpaceItem emptySpaceItem11;

		/// <summary>
		/// The selected waste code and description are kept here between the picker, the
		/// completeness checkbox and saving; they start empty, so a new document saves empty
		/// strings unless one of those two paths sets them.
		/// </summary>
		private string kod_odpadu = "";
		private string rodzaj_odpadu = "";

		public PrzyjeciePojazdu_Okno()
		{
			InitializeComponent();
		}

		/// <summary>
		/// Null means a new document; a caller sets it to an existing record before the form is
		/// shown, and OK or ZapiszDane create an instance when it is still null.
		/// </summary>
		public PrzyjeciePojazdu Dokument { get; set; }

		/// <summary>
		/// Runs on Shown, so it sees whatever the caller assigned to Dokument after the
		/// constructor.
		/// </summary>
		private void PrzyjeciePojazdu_Okno_Shown(object sender, EventArgs e)
		{
			if (Dokument == null)
			{
				// A new document starts with the issuer from the stored settings and today's date;
				// all other editors keep their designer defaults.
				Wystawiajacy.Text = KonfiguracjaUstawien.PobierzDane().Stacja_Wystawiajacy;
				DataWystawienia.DateTime = DateTime.Today;
			}
			else
			{
				// Reloads the record by Oid from XpoDefault.Session, so the edited instance
				// belongs to the session whose transaction PrzyciskOK_Click begins and commits,
				// whichever session the caller's object came from.
				Dokument = (PrzyjeciePojazdu)XpoDefault.Session.GetObjectByKey(typeof(PrzyjeciePojazdu), Dokument.Oid);
				Numer.Text = Dokument.Numer;
				DataWystawienia.DateTime = Dokument.DataWystawienia;
				Wystawiajacy.Text = Dokument.Wystawiajacy;
				this.pojazd_marka.Text = Dokument.Marka;
				this.pojazd_model.Text = Dokument.Model;
				this.pojazd_typ.Text = Dokument.Typ;
				this.pojazd_kategoria.Text = Dokument.Kategoria;
				// Setting the two mass editors can raise EditValueChanged, and PrzeliczMasy then
				// refreshes the ratio text once both values are nonzero.
				this.pojazd_masa_wlasna.Value = Dokument.MasaWlasna;
				this.pojazd_masa_biezaca.Value = Dokument.MasaPojazdu;
				this.pojazd_wartosc.Value = Dokument.WartoscNetto;
				this.pojazd_rok_produkcji.Value = Dokument.RokProdukcji;
				this.kompletny.Checked = Dokument.Kompletny;
				this.PodlegajacyUstawie.Checked = Dokument.PodlegajacyUstawie;
				this.numer_rejestracyjny.Text = Dokument.NumerRejestracyjny;
				this.liczba_tablic.Value = Dokument.LiczbaTablic;
				this.karta_pojazdu.Text = Dokument.KartaPojazdu;
				this.znak_panstwa.Text = Dokument.ZnakPanstwa;
				this.dowod_rejestracyjny.Text = Dokument.DowodRejestracyjny;
				this.numer_vin.Text = Dokument.NumerVIN;
				this.wlasciciel_nazwa.Text = Dokument.WlascicielNazwa;
				this.wlasciciel_obywatelstwo.Text = Dokument.WlascicielObywatelstwo;
				this.Pesel.Text = Dokument.WlascicielPesel;
				this.Wlasciciel_DowodOsobisty.Text = Dokument.WlascicielDowodOsobisty;
				this.wlasciciel_ulica.Text = Dokument.WlascicielUlica;
				this.wlasciciel_lokal.Text = Dokument.WlascicielLokal;
				this.wlasciciel_miasto.Text = Dokument.WlascicielMiasto;
				this.wlasciciel_kod_pocztowy.Text = Dokument.WlascicielKodPocztowy;
				this.upowazniony_nazwa.Text = Dokument.UpowaznionyNazwa;
				this.upowazniony_obywatelstwo.Text = Dokument.UpowaznionyObywatelstwo;
				this.UpowaznionyDowod.Text = Dokument.UpowaznionyDowod;
				this.UpowaznionyPesel.Text = Dokument.UpowaznionyPesel;
				this.upowazniony_ulica.Text = Dokument.UpowaznionyUlica;
				this.upowazniony_lokal.Text = Dokument.UpowaznionyLokal;
				this.upowazniony_kod_pocztowy.Text = Dokument.UpowaznionyKodPocztowy;
				this.upowazniony_miasto.Text = Dokument.UpowaznionyMiasto;			
				this.uwagi.Text = Dokument.Uwagi;
				this.Notatka.Text = Dokument.Notatka;
				kod_odpadu = Dokument.KodOdpadu;
				rodzaj_odpadu = Dokument.RodzajOdpadu;
				// Same two-line format the picker uses, e.g. code "X" and description "Y" give
				// "X\r\nY".
				this.KodOdpadu_Info.Text = string.Format("{0}\r\n{1}", kod_odpadu, rodzaj_odpadu);
			}
		}

		private void PrzyciskOK_Click(object sender, EventArgs e)
		{
			try
			{
				// A form opened without a document gets a new instance only when OK is pressed; a
				// second OK press then updates that same instance.
				if (Dokument == null)
					Dokument = new PrzyjeciePojazdu();
				XpoDefault.Session.BeginTransaction();
				Dokument.Numer = Numer.Text;
				Dokument.DataWystawienia = DataWystawienia.DateTime;
				Dokument.Wystawiajacy = Wystawiajacy.Text;
				Dokument.Marka = this.pojazd_marka.Text;
				Dokument.Model = this.pojazd_model.Text;
				Dokument.Typ = this.pojazd_typ.Text;
				Dokument.Kategoria = this.pojazd_kategoria.Text;
				Dokument.MasaWlasna = this.pojazd_masa_wlasna.Value;
				Dokument.MasaPojazdu = this.pojazd_masa_biezaca.Value;
				Dokument.WartoscNetto = this.pojazd_wartosc.Value;
				// The decimal-to-int cast truncates toward zero, so 2004.7 would be stored as
				// 2004; the same cast is used again in the query below.
				Dokument.RokProdukcji = (int)this.pojazd_rok_produkcji.Value;
				Dokument.Kompletny = this.kompletny.Checked;
				Dokument.PodlegajacyUstawie = this.PodlegajacyUstawie.Checked;
				Dokument.NumerRejestracyjny = this.numer_rejestracyjny.Text;
				// Same truncation applies to the plate count taken from the spin editor.
				Dokument.LiczbaTablic = (int)this.liczba_tablic.Value;
				Dokument.KartaPojazdu = this.karta_pojazdu.Text;
				Dokument.ZnakPanstwa = this.znak_panstwa.Text;
				Dokument.DowodRejestracyjny = this.dowod_rejestracyjny.Text;
				Dokument.NumerVIN = this.numer_vin.Text;
				Dokument.WlascicielNazwa = this.wlasciciel_nazwa.Text;
				Dokument.WlascicielObywatelstwo = this.wlasciciel_obywatelstwo.Text;
				Dokument.WlascicielPesel = this.Pesel.Text;
				Dokument.WlascicielDowodOsobisty = this.Wlasciciel_DowodOsobisty.Text;
				Dokument.WlascicielUlica = this.wlasciciel_ulica.Text;
				Dokument.WlascicielLokal = this.wlasciciel_lokal.Text;
				Dokument.WlascicielMiasto = this.wlasciciel_miasto.Text;
				Dokument.WlascicielKodPocztowy = this.wlasciciel_kod_pocztowy.Text;
				Dokument.UpowaznionyNazwa = this.upowazniony_nazwa.Text;
				Dokument.UpowaznionyObywatelstwo = this.upowazniony_obywatelstwo.Text;
				Dokument.UpowaznionyDowod = this.UpowaznionyDowod.Text;
				Dokument.UpowaznionyPesel = this.UpowaznionyPesel.Text;
				Dokument.UpowaznionyUlica = this.upowazniony_ulica.Text;
				Dokument.UpowaznionyLokal = this.upowazniony_lokal.Text;
				Dokument.UpowaznionyKodPocztowy = this.upowazniony_kod_pocztowy.Text;
				Dokument.UpowaznionyMiasto = this.upowazniony_miasto.Text;
				Dokument.KodOdpadu = this.kod_odpadu;
				Dokument.RodzajOdpadu = this.rodzaj_odpadu;
				Dokument.Uwagi = this.uwagi.Text;
				Dokument.Notatka = this.Notatka.Text;
				Dokument.Save();
				// The six ? placeholders are bound by position to the six arguments of
				// CriteriaOperator.Parse, in the order Marka, Model, MasaWlasna, RokProdukcji,
				// Kategoria, Typ.
				string warunek = "Marka = ? and Model = ? and MasaWlasna = ? and RokProdukcji = ? and Kategoria = ? and Typ = ?";
				var kolekcja = new XPCollection(typeof(DefinicjaPojazdu), CriteriaOperator.Parse(warunek, this.pojazd_marka.Text, this.pojazd_model.Text, this.pojazd_masa_wlasna.Value, (int)this.pojazd_rok_produkcji.Value, this.pojazd_kategoria.Text, this.pojazd_typ.Text));
				try
				{
					// A definition is added only when no existing row matches all six values
					// exactly; for example, the same make and model with a curb mass of 1200
					// instead of 1210 produces a second definition.
					if (kolekcja.Count == 0)
					{
						DefinicjaPojazdu nowy = new DefinicjaPojazdu() { Marka = this.pojazd_marka.Text, Model = this.pojazd_model.Text, MasaWlasna = this.pojazd_masa_wlasna.Value, RokProdukcji = (int)this.pojazd_rok_produkcji.Value, Kategoria = this.pojazd_kategoria.Text, Typ = this.pojazd_typ.Text };
						nowy.Save();
					}
				}
				finally
				{
					// The collection is disposed even when the insert throws; the exception then
					// reaches the outer catch, which rolls back the document save as well.
					if (kolekcja != null)
					{
						kolekcja.Dispose();
						kolekcja = null;
					}
				}
				XpoDefault.Session.CommitTransaction();
			}
			catch (Exception ex)
			{
				XpoDefault.Session.RollbackTransaction();
				using (OknoBledu okno = new OknoBledu())
				{
					okno.Blad = string.Format("Błąd podczas zapisywania danych:\n{0}", ex.Message);
					okno.Klasa = "Klasa: PrzyjeciePojazdu_Okno.PrzyciskOK_Click()";
					okno.OpisBledu = ex.StackTrace;
					okno.ShowDialog();
				}
			}
		}

		/// <summary>
		/// Cancelling the category dialog leaves the current category text unchanged.
		/// </summary>
		private void Link_WybierzKategorie_OpenLink(object sender, DevExpress.XtraEditors.Controls.OpenLinkEventArgs e)
		{
			using (WyborKategoriiPojazdu_Okno wybor = new WyborKategoriiPojazdu_Okno())
			{
				if (wybor.ShowDialog() != System.Windows.Forms.DialogResult.OK)
					return;
				this.pojazd_kategoria.Text = wybor.Kategoria;
			}
		}

		/// <summary>
		/// Copies make, model, type, category and curb mass from the chosen catalog entry;
		/// production year, weighed mass and value keep whatever the user typed.
		/// </summary>
		private void link_wybierz_pojazd_OpenLink(object sender, OpenLinkEventArgs e)
		{
			using (KatalogPojazdow Katalog = new KatalogPojazdow())
			{
				if (Katalog.ShowDialog() != System.Windows.Forms.DialogResult.OK)
				{ return; }
				this.pojazd_marka.Text = Katalog.WybranyPojazd.Marka;
				this.pojazd_model.Text = Katalog.WybranyPojazd.Model;
				this.pojazd_typ.Text = Katalog.WybranyPojazd.Typ;
				this.pojazd_kategoria.Text = Katalog.WybranyPojazd.Kategoria;
				// Changing the curb mass can trigger PrzeliczMasy through its EditValueChanged
				// handler.
				this.pojazd_masa_wlasna.Value = Katalog.WybranyPojazd.MasaWlasna;
			}
		}

		/// <summary>
		/// Copies the editors into Dokument in the same order as PrzyciskOK_Click but without a
		/// transaction or Save; the print handlers rely on it so that printing uses the current
		/// screen values.
		/// </summary>
		private void ZapiszDane()
		{
			if (Dokument == null)
				Dokument = new PrzyjeciePojazdu();
			Dokument.Numer = Numer.Text;
			Dokument.DataWystawienia = DataWystawienia.DateTime;
			Dokument.Wystawiajacy = Wystawiajacy.Text;
			Dokument.Marka = this.pojazd_marka.Text;
			Dokument.Model = this.pojazd_model.Text;
			Dokument.Typ = this.pojazd_typ.Text;
			Dokument.Kategoria = this.pojazd_kategoria.Text;
			Dokument.MasaWlasna = this.pojazd_masa_wlasna.Value;
			Dokument.MasaPojazdu = this.pojazd_masa_biezaca.Value;
			Dokument.WartoscNetto = this.pojazd_wartosc.Value;
			Dokument.RokProdukcji = (int)this.pojazd_rok_produkcji.Value;
			Dokument.Kompletny = this.kompletny.Checked;
			Dokument.PodlegajacyUstawie = this.PodlegajacyUstawie.Checked;
			Dokument.NumerRejestracyjny = this.numer_rejestracyjny.Text;
			Dokument.LiczbaTablic = (int)this.liczba_tablic.Value;
			Dokument.KartaPojazdu = this.karta_pojazdu.Text;
			Dokument.ZnakPanstwa = this.znak_panstwa.Text;
			Dokument.DowodRejestracyjny = this.dowod_rejestracyjny.Text;
			Dokument.NumerVIN = this.numer_vin.Text;
			Dokument.WlascicielNazwa = this.wlasciciel_nazwa.Text;
			Dokument.WlascicielObywatelstwo = this.wlasciciel_obywatelstwo.Text;
			Dokument.WlascicielPesel = this.Pesel.Text;
			Dokument.WlascicielDowodOsobisty = this.Wlasciciel_DowodOsobisty.Text;
			Dokument.WlascicielUlica = this.wlasciciel_ulica.Text;
			Dokument.WlascicielLokal = this.wlasciciel_lokal.Text;
			Dokument.WlascicielMiasto = this.wlasciciel_miasto.Text;
			Dokument.WlascicielKodPocztowy = this.wlasciciel_kod_pocztowy.Text;
			Dokument.UpowaznionyNazwa = this.upowazniony_nazwa.Text;
			Dokument.UpowaznionyObywatelstwo = this.upowazniony_obywatelstwo.Text;
			Dokument.UpowaznionyDowod = this.UpowaznionyDowod.Text;
			Dokument.UpowaznionyPesel = this.UpowaznionyPesel.Text;
			Dokument.UpowaznionyUlica = this.upowazniony_ulica.Text;
			Dokument.UpowaznionyLokal = this.upowazniony_lokal.Text;
			Dokument.UpowaznionyKodPocztowy = this.upowazniony_kod_pocztowy.Text;
			Dokument.UpowaznionyMiasto = this.upowazniony_miasto.Text;
			Dokument.KodOdpadu = this.kod_odpadu;
			Dokument.RodzajOdpadu = this.rodzaj_odpadu;
			Dokument.Uwagi = this.uwagi.Text;
			Dokument.Notatka = this.Notatka.Text;
		}

		/// <summary>
		/// Refreshes the document from the editors, then prints with the argument true; what that
		/// flag selects is decided inside Drukuj.
		/// </summary>
		private void PrzyciskDrukujDokumenty_Click(object sender, EventArgs e)
		{
			ZapiszDane();
			Dokument.Drukuj(true);
		}

		/// <summary>
		/// Same as above with the argument false, and nothing is saved here.
		/// </summary>
		private void PrzyciskDrukuj_Click(object sender, EventArgs e)
		{
			ZapiszDane();
			Dokument.Drukuj(false);
		}

		/// <summary>
		/// The only print path that also persists the document; Save runs outside any transaction
		/// begun by this form.
		/// </summary>
		private void PrzyciskZapiszDrukuj_Click(object sender, EventArgs e)
		{
			ZapiszDane();
			Dokument.Save();
			Dokument.Drukuj(false);
		}

		/// <summary>
		/// A confirmed choice replaces both the label and the two stored fields; cancelling keeps
		/// the previous code.
		/// </summary>
		private void kod_odpadu_OpenLink(object sender, OpenLinkEventArgs e)
		{
			using (KatalogOdpadow_Okno wybor = new KatalogOdpadow_Okno())
			{
				if (wybor.ShowDialog() != System.Windows.Forms.DialogResult.OK)
					return;
				this.KodOdpadu_Info.Text = string.Format("{0}\r\n{1}", wybor.KodOdpadu.Kod, wybor.KodOdpadu.Opis);
				this.kod_odpadu = wybor.KodOdpadu.Kod;
				this.rodzaj_odpadu = wybor.KodOdpadu.Opis;
			}
		}

		/// <summary>
		/// Each change of the checkbox overwrites the waste code with one of two fixed
		/// code/description pairs, replacing any code chosen earlier from the catalog; checking
		/// selects the first pair and unchecking selects the second.
		/// </summary>
		private void kompletny_CheckedChanged(object sender, EventArgs e)
		{
			if (kompletny.Checked)
			{
				KodOdpadu_Info.Text = "16 01 04*\r\nZużyte lub nie nadające się do użytkowania pojazdy";
				kod_odpadu = "16 01 04*";
				rodzaj_odpadu = "Zużyte lub nie nadające się do użytkowania pojazdy";
			}
			else
			{
				KodOdpadu_Info.Text = "16 01 06\r\nZużyte lub nie nadające się do użytkowania pojazdy nie zawierające cieczy i innych niebezpiecznych elementów";
				kod_odpadu = "16 01 06";
				rodzaj_odpadu = "Zużyte lub nie nadające się do użytkowania pojazdy nie zawierające cieczy i innych niebezpiecznych elementów";
			}
		}

		/// <summary>
		/// Shows the weighed mass as a percentage of the curb mass; the early return avoids
		/// division by zero and leaves the previous text in place when either value is zero.
		/// </summary>
		private void PrzeliczMasy()
		{
			if (this.pojazd_masa_biezaca.Value == 0 || this.pojazd_masa_wlasna.Value == 0)
				return;
			decimal wynik = 0.00M;
			// Decimal arithmetic, for example 950 / 1000 * 100 gives 95, shown by the f2 format as
			// "95.00%" in the current culture's number format.
			wynik = (this.pojazd_masa_biezaca.Value / this.pojazd_masa_wlasna.Value) * 100;
			this.masa_info.Text = string.Format("Masa z wagi stanowi {0:f2}% masy własnej pojazdu", wynik);
		}

		/// <summary>
		/// Appends the chosen default note to the remarks, adding a CRLF separator only when the
		/// remarks already contain text, so an empty field does not begin with a blank line.
		/// </summary>
		private void Link_WstawKomentarz_OpenLink(object sender, OpenLinkEventArgs e)
		{
			using (DomyslnaNotatka_Lista lista = new DomyslnaNotatka_Lista())
			{
				if (lista.ShowDialog() != System.Windows.Forms.DialogResult.OK)
					return;
				if (!string.IsNullOrEmpty(this.uwagi.Text))
					this.uwagi.Text += "\r\n";
				this.uwagi.Text += lista.Notatka.Tresc;
			}
		}

		/// <summary>
		/// Both mass editors recalculate the ratio on every edit.
		/// </summary>
		private void pojazd_masa_biezaca_EditValueChanged(object sender, EventArgs e)
		{
			PrzeliczMasy();
		}

		private void pojazd_masa_wlasna_EditValueChanged(object sender, EventArgs e)
		{
			PrzeliczMasy();
		}

		/// <summary>
		/// Releases designer components first, then lets the base form dispose its controls.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			if (disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}
	}
}
