using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Drawing;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraLayout;
using DevExpress.XtraLayout.Utils;
using DevExpress.XtraEditors.DXErrorProvider;
using System.Data.OleDb;
using DevExpress.Xpo;
using DevExpress.Xpo.DB;
using Zaswiadczenia;
using DevExpress.XtraRichEdit;

namespace Zaswiadczenia
{
    public partial class PrzyjeciePojazdu_Okno : XtraForm
    {
        #region Inicjalizacja

        private void InitializeComponent()
        {
            DevExpress.Utils.SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem1 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem1 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip2 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem2 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem2 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip3 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem3 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem3 = new DevExpress.Utils.ToolTipItem();
            this.layoutControl1 = new DevExpress.XtraLayout.LayoutControl();
            this.UpowaznionyPesel = new DevExpress.XtraEditors.TextEdit();
            this.UpowaznionyDowod = new DevExpress.XtraEditors.TextEdit();
            this.Link_WstawKomentarz = new DevExpress.XtraEditors.HyperLinkEdit();
            this.PrzyciskZapiszKontrahenta = new DevExpress.XtraEditors.SimpleButton();
            this.Link_DodatkoweDane = new DevExpress.XtraEditors.HyperLinkEdit();
            this.Wlasciciel_Typ = new DevExpress.XtraEditors.ComboBoxEdit();
            this.upowazniony_szukaj = new DevExpress.XtraEditors.TextEdit();
            this.wlasciciel_szukaj = new DevExpress.XtraEditors.TextEdit();
            this.Wlasciciel_DowodOsobisty = new DevExpress.XtraEditors.TextEdit();
            this.Notatka = new DevExpress.XtraEditors.MemoEdit();
            this.Pesel = new DevExpress.XtraEditors.TextEdit();
            this.Link_WybierzKategorie = new DevExpress.XtraEditors.HyperLinkEdit();
            this.Wystawiajacy = new DevExpress.XtraEditors.TextEdit();
            this.PrzyciskZapiszDrukuj = new DevExpress.XtraEditors.SimpleButton();
            this.PodlegajacyUstawie = new DevExpress.XtraEditors.CheckEdit();
            this.upowazniony_obywatelstwo = new DevExpress.XtraEditors.TextEdit();
            this.wlasciciel_obywatelstwo = new DevExpress.XtraEditors.TextEdit();
            this.PrzyciskDrukuj = new DevExpress.XtraEditors.SimpleButton();
            this.PrzyciskDrukujDokumenty = new DevExpress.XtraEditors.SimpleButton();
            this.kompletny = new DevExpress.XtraEditors.CheckEdit();
            this.dowod_rejestracyjny = new DevExpress.XtraEditors.TextEdit();
            this.pojazd_kategoria = new DevExpress.XtraEditors.TextEdit();
            this.pojazd_rok_produkcji = new DevExpress.XtraEditors.CalcEdit();
            this.Kontener_kod_odpadu = new DevExpress.XtraEditors.HyperLinkEdit();
            this.pojazd_wartosc = new DevExpress.XtraEditors.CalcEdit();
            this.pojazd_masa_biezaca = new DevExpress.XtraEditors.CalcEdit();
            this.pojazd_masa_wlasna = new DevExpress.XtraEditors.CalcEdit();
            this.pojazd_typ = new DevExpress.XtraEditors.TextEdit();
            this.pojazd_model = new DevExpress.XtraEditors.TextEdit();
            this.pojazd_marka = new DevExpress.XtraEditors.TextEdit();
            this.link_wybierz_pojazd = new DevExpress.XtraEditors.HyperLinkEdit();
            this.liczba_tablic = new DevExpress.XtraEditors.SpinEdit();
            this.karta_pojazdu = new DevExpress.XtraEditors.TextEdit();
            this.upowazniony_miasto = new DevExpress.XtraEditors.TextEdit();
            this.upowazniony_kod_pocztowy = new DevExpress.XtraEditors.TextEdit();
            this.uwagi = new DevExpress.XtraEditors.MemoEdit();
            this.upowazniony_lokal = new DevExpress.XtraEditors.TextEdit();
            this.upowazniony_ulica = new DevExpress.XtraEditors.TextEdit();
            this.upowazniony_nazwa = new DevExpress.XtraEditors.TextEdit();
            this.wlasciciel_nazwa = new DevExpress.XtraEditors.TextEdit();
            this.wlasciciel_miasto = new DevExpress.XtraEditors.TextEdit();
            this.wlasciciel_kod_pocztowy = new DevExpress.XtraEditors.TextEdit();
            this.wlasciciel_lokal = new DevExpress.XtraEditors.TextEdit();
            this.wlasciciel_ulica = new DevExpress.XtraEditors.TextEdit();
            this.znak_panstwa = new DevExpress.XtraEditors.TextEdit();
            this.numer_vin = new DevExpress.XtraEditors.TextEdit();
            this.numer_rejestracyjny = new DevExpress.XtraEditors.TextEdit();
            this.DataWystawienia = new DevExpress.XtraEditors.DateEdit();
            this.link_seria_dokumentow = new DevExpress.XtraEditors.HyperLinkEdit();
            this.PrzyciskAnuluj = new DevExpress.XtraEditors.SimpleButton();
            this.PrzyciskOK = new DevExpress.XtraEditors.SimpleButton();
            this.Numer = new DevExpress.XtraEditors.TextEdit();
            this.layoutControlGroup1 = new DevExpress.XtraLayout.LayoutControlGroup();
            this.emptySpaceItem2 = new DevExpress.XtraLayout.EmptySpaceItem();
            this.emptySpaceItem3 = new DevExpress.XtraLayout.EmptySpaceItem();
            this.layoutControlItem1 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem2 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlGroup5 = new DevExpress.XtraLayout.LayoutControlGroup();
            this.layoutControlItem14 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem15 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem16 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem17 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem18 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem41 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem47 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem8 = new DevExpress.XtraLayout.LayoutControlItem();
            this.emptySpaceItem8 = new DevExpress.XtraLayout.EmptySpaceItem();
            this.layoutControlItem10 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem12 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem13 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlGroup6 = new DevExpress.XtraLayout.LayoutControlGroup();
            this.layoutControlItem19 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem20 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem21 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem22 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem23 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem42 = new DevExpress.XtraLayout.LayoutControlItem();
            this.emptySpaceItem7 = new DevExpress.XtraLayout.EmptySpaceItem();
            this.layoutControlItem11 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem50 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem51 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlGroup9 = new DevExpress.XtraLayout.LayoutControlGroup();
            this.emptySpaceItem1 = new DevExpress.XtraLayout.EmptySpaceItem();
            this.layoutControlItem3 = new DevExpress.XtraLayout.LayoutControlItem();
            this.kontener_link_seria_dokumentow = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem4 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlGroup2 = new DevExpress.XtraLayout.LayoutControlGroup();
            this.layoutControlGroup7 = new DevExpress.XtraLayout.LayoutControlGroup();
            this.layoutControlItem6 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem36 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem39 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem30 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem37 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem31 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem32 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem33 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem28 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem29 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem43 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem46 = new DevExpress.XtraLayout.LayoutControlItem();
            this.masa_info = new DevExpress.XtraLayout.EmptySpaceItem();
            this.layoutControlGroup3 = new DevExpress.XtraLayout.LayoutControlGroup();
            this.layoutControlItem7 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem25 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem24 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem9 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem38 = new DevExpress.XtraLayout.LayoutControlItem();
            this.NumerVIN_Etykieta = new DevExpress.XtraLayout.LayoutControlItem();
            this.emptySpaceItem10 = new DevExpress.XtraLayout.EmptySpaceItem();
            this.Kontener_Link_DodatkoweDane = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem40 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem27 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlItem44 = new DevExpress.XtraLayout.LayoutControlItem();
            this.emptySpaceItem5 = new DevExpress.XtraLayout.EmptySpaceItem();
            this.layoutControlItem45 = new DevExpress.XtraLayout.LayoutControlItem();
            this.emptySpaceItem6 = new DevExpress.XtraLayout.EmptySpaceItem();
            this.layoutControlGroup8 = new DevExpress.XtraLayout.LayoutControlGroup();
            this.layoutControlItem34 = new DevExpress.XtraLayout.LayoutControlItem();
            this.KodOdpadu_Info = new DevExpress.XtraLayout.EmptySpaceItem();
            this.emptySpaceItem4 = new DevExpress.XtraLayout.EmptySpaceItem();
            this.layoutControlItem49 = new DevExpress.XtraLayout.LayoutControlItem();
            this.emptySpaceItem11 = new DevExpress.XtraLayout.EmptySpaceItem();
            this.tabbedControlGroup1 = new DevExpress.XtraLayout.TabbedControlGroup();
            this.layoutControlGroup4 = new DevExpress.XtraLayout.LayoutControlGroup();
            this.layoutControlItem26 = new DevExpress.XtraLayout.LayoutControlItem();
            this.layoutControlGroup10 = new DevExpress.XtraLayout.LayoutControlGroup();
            this.layoutControlItem48 = new DevExpress.XtraLayout.LayoutControlItem();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControl1)).BeginInit();
            this.layoutControl1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.UpowaznionyPesel.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.UpowaznionyDowod.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.Link_WstawKomentarz.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.Link_DodatkoweDane.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.Wlasciciel_Typ.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.upowazniony_szukaj.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.wlasciciel_szukaj.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.Wlasciciel_DowodOsobisty.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.Notatka.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.Pesel.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.Link_WybierzKategorie.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.Wystawiajacy.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PodlegajacyUstawie.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.upowazniony_obywatelstwo.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.wlasciciel_obywatelstwo.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.kompletny.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dowod_rejestracyjny.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pojazd_kategoria.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pojazd_rok_produkcji.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.Kontener_kod_odpadu.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pojazd_wartosc.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pojazd_masa_biezaca.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pojazd_masa_wlasna.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pojazd_typ.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pojazd_model.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pojazd_marka.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.link_wybierz_pojazd.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.liczba_tablic.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.karta_pojazdu.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.upowazniony_miasto.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.upowazniony_kod_pocztowy.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.uwagi.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.upowazniony_lokal.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.upowazniony_ulica.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.upowazniony_nazwa.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.wlasciciel_nazwa.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.wlasciciel_miasto.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.wlasciciel_kod_pocztowy.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.wlasciciel_lokal.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.wlasciciel_ulica.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.znak_panstwa.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.numer_vin.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.numer_rejestracyjny.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.DataWystawienia.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.DataWystawienia.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.link_seria_dokumentow.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.Numer.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.emptySpaceItem2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.emptySpaceItem3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup5)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem14)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem15)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem16)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem17)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem18)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem41)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem47)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem8)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.emptySpaceItem8)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem10)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem12)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem13)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup6)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem19)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem20)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem21)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem22)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem23)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem42)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.emptySpaceItem7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem11)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem50)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem51)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup9)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.emptySpaceItem1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.kontener_link_seria_dokumentow)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem4)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem6)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem36)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem39)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem30)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem37)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem31)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem32)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem33)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem28)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem29)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem43)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem46)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.masa_info)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem25)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem24)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem9)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem38)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.NumerVIN_Etykieta)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.emptySpaceItem10)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.Kontener_Link_DodatkoweDane)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem40)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem27)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem44)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.emptySpaceItem5)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem45)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.emptySpaceItem6)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup8)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem34)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.KodOdpadu_Info)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.emptySpaceItem4)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem49)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.emptySpaceItem11)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabbedControlGroup1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup4)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem26)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup10)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem48)).BeginInit();
            this.SuspendLayout();
            // 
            // layoutControl1
            // 
            this.layoutControl1.Controls.Add(this.UpowaznionyPesel);
            this.layoutControl1.Controls.Add(this.UpowaznionyDowod);
            this.layoutControl1.Controls.Add(this.Link_WstawKomentarz);
            this.layoutControl1.Controls.Add(this.PrzyciskZapiszKontrahenta);
            this.layoutControl1.Controls.Add(this.Link_DodatkoweDane);
            this.layoutControl1.Controls.Add(this.Wlasciciel_Typ);
            this.layoutControl1.Controls.Add(this.upowazniony_szukaj);
            this.layoutControl1.Controls.Add(this.wlasciciel_szukaj);
            this.layoutControl1.Controls.Add(this.Wlasciciel_DowodOsobisty);
            this.layoutControl1.Controls.Add(this.Notatka);
            this.layoutControl1.Controls.Add(this.Pesel);
            this.layoutControl1.Controls.Add(this.Link_WybierzKategorie);
            this.layoutControl1.Controls.Add(this.Wystawiajacy);
            this.layoutControl1.Controls.Add(this.PrzyciskZapiszDrukuj);
            this.layoutControl1.Controls.Add(this.PodlegajacyUstawie);
            this.layoutControl1.Controls.Add(this.upowazniony_obywatelstwo);
            this.layoutControl1.Controls.Add(this.wlasciciel_obywatelstwo);
            this.layoutControl1.Controls.Add(this.PrzyciskDrukuj);
            this.layoutControl1.Controls.Add(this.PrzyciskDrukujDokumenty);
            this.layoutControl1.Controls.Add(this.kompletny);
            this.layoutControl1.Controls.Add(this.dowod_rejestracyjny);
            this.layoutControl1.Controls.Add(this.pojazd_kategoria);
            this.layoutControl1.Controls.Add(this.pojazd_rok_produkcji);
            this.layoutControl1.Controls.Add(this.Kontener_kod_odpadu);
            this.layoutControl1.Controls.Add(this.pojazd_wartosc);
            this.layoutControl1.Controls.Add(this.pojazd_masa_biezaca);
            this.layoutControl1.Controls.Add(this.pojazd_masa_wlasna);
            this.layoutControl1.Controls.Add(this.pojazd_typ);
            this.layoutControl1.Controls.Add(this.pojazd_model);
            this.layoutControl1.Controls.Add(this.pojazd_marka);
            this.layoutControl1.Controls.Add(this.link_wybierz_pojazd);
            this.layoutControl1.Controls.Add(this.liczba_tablic);
            this.layoutControl1.Controls.Add(this.karta_pojazdu);
            this.layoutControl1.Controls.Add(this.upowazniony_miasto);
            this.layoutControl1.Controls.Add(this.upowazniony_kod_pocztowy);
            this.layoutControl1.Controls.Add(this.uwagi);
            this.layoutControl1.Controls.Add(this.upowazniony_lokal);
            this.layoutControl1.Controls.Add(this.upowazniony_ulica);
            this.layoutControl1.Controls.Add(this.upowazniony_nazwa);
            this.layoutControl1.Controls.Add(this.wlasciciel_nazwa);
            this.layoutControl1.Controls.Add(this.wlasciciel_miasto);
            this.layoutControl1.Controls.Add(this.wlasciciel_kod_pocztowy);
            this.layoutControl1.Controls.Add(this.wlasciciel_lokal);
            this.layoutControl1.Controls.Add(this.wlasciciel_ulica);
            this.layoutControl1.Controls.Add(this.znak_panstwa);
            this.layoutControl1.Controls.Add(this.numer_vin);
            this.layoutControl1.Controls.Add(this.numer_rejestracyjny);
            this.layoutControl1.Controls.Add(this.DataWystawienia);
            this.layoutControl1.Controls.Add(this.link_seria_dokumentow);
            this.layoutControl1.Controls.Add(this.PrzyciskAnuluj);
            this.layoutControl1.Controls.Add(this.PrzyciskOK);
            this.layoutControl1.Controls.Add(this.Numer);
            this.layoutControl1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.layoutControl1.Location = new System.Drawing.Point(0, 0);
            this.layoutControl1.Name = "layoutControl1";
            this.layoutControl1.Root = this.layoutControlGroup1;
            this.layoutControl1.Size = new System.Drawing.Size(862, 635);
            this.layoutControl1.TabIndex = 1;
            this.layoutControl1.Text = "layoutControl1";
            // 
            // UpowaznionyPesel
            // 
            this.UpowaznionyPesel.Location = new System.Drawing.Point(725, 389);
            this.UpowaznionyPesel.Name = "UpowaznionyPesel";
            this.UpowaznionyPesel.Size = new System.Drawing.Size(125, 20);
            this.UpowaznionyPesel.StyleController = this.layoutControl1;
            this.UpowaznionyPesel.TabIndex = 55;
            // 
            // UpowaznionyDowod
            // 
            this.UpowaznionyDowod.Location = new System.Drawing.Point(544, 389);
            this.UpowaznionyDowod.Name = "UpowaznionyDowod";
            this.UpowaznionyDowod.Size = new System.Drawing.Size(147, 20);
            this.UpowaznionyDowod.StyleController = this.layoutControl1;
            this.UpowaznionyDowod.TabIndex = 54;
            // 
            // Link_WstawKomentarz
            // 
            this.Link_WstawKomentarz.EditValue = "Wstaw notatke";
            this.Link_WstawKomentarz.Location = new System.Drawing.Point(250, 573);
            this.Link_WstawKomentarz.Name = "Link_WstawKomentarz";
            this.Link_WstawKomentarz.Properties.Appearance.BackColor = System.Drawing.Color.Transparent;
            this.Link_WstawKomentarz.Properties.Appearance.Options.UseBackColor = true;
            this.Link_WstawKomentarz.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder;
            this.Link_WstawKomentarz.Size = new System.Drawing.Size(79, 18);
            this.Link_WstawKomentarz.StyleController = this.layoutControl1;
            this.Link_WstawKomentarz.TabIndex = 53;
            this.Link_WstawKomentarz.OpenLink += new DevExpress.XtraEditors.Controls.OpenLinkEventHandler(this.Link_WstawKomentarz_OpenLink);
            // 
            // PrzyciskZapiszKontrahenta
            // 
            this.PrzyciskZapiszKontrahenta.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.PrzyciskZapiszKontrahenta.Location = new System.Drawing.Point(197, 323);
            this.PrzyciskZapiszKontrahenta.Name = "PrzyciskZapiszKontrahenta";
            this.PrzyciskZapiszKontrahenta.Size = new System.Drawing.Size(26, 22);
            this.PrzyciskZapiszKontrahenta.StyleController = this.layoutControl1;
            this.PrzyciskZapiszKontrahenta.TabIndex = 52;
            // 
            // Link_DodatkoweDane
            // 
            this.Link_DodatkoweDane.EditValue = "Dodatkowe dane pojazdu";
            this.Link_DodatkoweDane.Location = new System.Drawing.Point(12, 269);
            this.Link_DodatkoweDane.Name = "Link_DodatkoweDane";
            this.Link_DodatkoweDane.Properties.Appearance.BackColor = System.Drawing.Color.Transparent;
            this.Link_DodatkoweDane.Properties.Appearance.Options.UseBackColor = true;
            this.Link_DodatkoweDane.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder;
            this.Link_DodatkoweDane.Size = new System.Drawing.Size(159, 18);
            this.Link_DodatkoweDane.StyleController = this.layoutControl1;
            this.Link_DodatkoweDane.TabIndex = 51;
            // 
            // Wlasciciel_Typ
            // 
            this.Wlasciciel_Typ.EditValue = "Osoba fizyczna";
            this.Wlasciciel_Typ.Location = new System.Drawing.Point(274, 323);
            this.Wlasciciel_Typ.Name = "Wlasciciel_Typ";
            this.Wlasciciel_Typ.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.Wlasciciel_Typ.Properties.Items.AddRange(new object[] {
            "Osoba fizyczna",
            "Firma"});
            this.Wlasciciel_Typ.Size = new System.Drawing.Size(104, 20);
            this.Wlasciciel_Typ.StyleController = this.layoutControl1;
            this.Wlasciciel_Typ.TabIndex = 50;
            // 
            // upowazniony_szukaj
            // 
            this.upowazniony_szukaj.Location = new System.Drawing.Point(506, 323);
            this.upowazniony_szukaj.Name = "upowazniony_szukaj";
            this.upowazniony_szukaj.Properties.Appearance.BackColor = System.Drawing.Color.LemonChiffon;
            this.upowazniony_szukaj.Properties.Appearance.Options.UseBackColor = true;
            this.upowazniony_szukaj.Size = new System.Drawing.Size(109, 20);
            this.upowazniony_szukaj.StyleController = this.layoutControl1;
            this.upowazniony_szukaj.TabIndex = 49;
            // 
            // wlasciciel_szukaj
            // 
            this.wlasciciel_szukaj.Location = new System.Drawing.Point(55, 323);
            this.wlasciciel_szukaj.Name = "wlasciciel_szukaj";
            this.wlasciciel_szukaj.Properties.Appearance.BackColor = System.Drawing.Color.LemonChiffon;
            this.wlasciciel_szukaj.Properties.Appearance.Options.UseBackColor = true;
            this.wlasciciel_szukaj.Size = new System.Drawing.Size(138, 20);
            this.wlasciciel_szukaj.StyleController = this.layoutControl1;
            this.wlasciciel_szukaj.TabIndex = 48;
            // 
            // Wlasciciel_DowodOsobisty
            // 
            this.Wlasciciel_DowodOsobisty.Location = new System.Drawing.Point(252, 391);
            this.Wlasciciel_DowodOsobisty.Name = "Wlasciciel_DowodOsobisty";
            this.Wlasciciel_DowodOsobisty.Size = new System.Drawing.Size(126, 20);
            this.Wlasciciel_DowodOsobisty.StyleController = this.layoutControl1;
            this.Wlasciciel_DowodOsobisty.TabIndex = 47;
            // 
            // Notatka
            // 
            this.Notatka.Location = new System.Drawing.Point(348, 498);
            this.Notatka.Name = "Notatka";
            this.Notatka.Size = new System.Drawing.Size(501, 94);
            this.Notatka.StyleController = this.layoutControl1;
            this.Notatka.TabIndex = 46;
            // 
            // Pesel
            // 
            this.Pesel.Location = new System.Drawing.Point(42, 391);
            this.Pesel.Name = "Pesel";
            this.Pesel.Size = new System.Drawing.Size(125, 20);
            this.Pesel.StyleController = this.layoutControl1;
            this.Pesel.TabIndex = 45;
            // 
            // Link_WybierzKategorie
            // 
            this.Link_WybierzKategorie.EditValue = "Wybierz";
            this.Link_WybierzKategorie.Location = new System.Drawing.Point(382, 159);
            this.Link_WybierzKategorie.Name = "Link_WybierzKategorie";
            this.Link_WybierzKategorie.Properties.Appearance.BackColor = System.Drawing.Color.Transparent;
            this.Link_WybierzKategorie.Properties.Appearance.Options.UseBackColor = true;
            this.Link_WybierzKategorie.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder;
            this.Link_WybierzKategorie.Size = new System.Drawing.Size(50, 18);
            this.Link_WybierzKategorie.StyleController = this.layoutControl1;
            this.Link_WybierzKategorie.TabIndex = 15;
            this.Link_WybierzKategorie.OpenLink += new DevExpress.XtraEditors.Controls.OpenLinkEventHandler(this.Link_WybierzKategorie_OpenLink);
            // 
            // Wystawiajacy
            // 
            this.Wystawiajacy.Location = new System.Drawing.Point(78, 61);
            this.Wystawiajacy.Name = "Wystawiajacy";
            this.Wystawiajacy.Size = new System.Drawing.Size(306, 20);
            this.Wystawiajacy.StyleController = this.layoutControl1;
            this.Wystawiajacy.TabIndex = 44;
            // 
            // PrzyciskZapiszDrukuj
            // 
            this.PrzyciskZapiszDrukuj.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.PrzyciskZapiszDrukuj.Appearance.Options.UseFont = true;
            this.PrzyciskZapiszDrukuj.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.PrzyciskZapiszDrukuj.Location = new System.Drawing.Point(638, 605);
            this.PrzyciskZapiszDrukuj.Name = "PrzyciskZapiszDrukuj";
            this.PrzyciskZapiszDrukuj.Size = new System.Drawing.Size(118, 22);
            this.PrzyciskZapiszDrukuj.StyleController = this.layoutControl1;
            this.PrzyciskZapiszDrukuj.TabIndex = 43;
            this.PrzyciskZapiszDrukuj.Text = "Zapisz i drukuj";
            this.PrzyciskZapiszDrukuj.Click += new System.EventHandler(this.PrzyciskZapiszDrukuj_Click);
            // 
            // PodlegajacyUstawie
            // 
            this.PodlegajacyUstawie.EditValue = true;
            this.PodlegajacyUstawie.Location = new System.Drawing.Point(250, 231);
            this.PodlegajacyUstawie.Name = "PodlegajacyUstawie";
            this.PodlegajacyUstawie.Properties.Caption = "Podlegający ustawie";
            this.PodlegajacyUstawie.Size = new System.Drawing.Size(182, 19);
            this.PodlegajacyUstawie.StyleController = this.layoutControl1;
            this.PodlegajacyUstawie.TabIndex = 42;
            // 
            // upowazniony_obywatelstwo
            // 
            this.upowazniony_obywatelstwo.EditValue = "polskie";
            this.upowazniony_obywatelstwo.Location = new System.Drawing.Point(746, 365);
            this.upowazniony_obywatelstwo.Name = "upowazniony_obywatelstwo";
            this.upowazniony_obywatelstwo.Size = new System.Drawing.Size(104, 20);
            this.upowazniony_obywatelstwo.StyleController = this.layoutControl1;
            this.upowazniony_obywatelstwo.TabIndex = 41;
            // 
            // wlasciciel_obywatelstwo
            // 
            this.wlasciciel_obywatelstwo.EditValue = "polskie";
            this.wlasciciel_obywatelstwo.Location = new System.Drawing.Point(275, 367);
            this.wlasciciel_obywatelstwo.Name = "wlasciciel_obywatelstwo";
            this.wlasciciel_obywatelstwo.Size = new System.Drawing.Size(103, 20);
            this.wlasciciel_obywatelstwo.StyleController = this.layoutControl1;
            this.wlasciciel_obywatelstwo.TabIndex = 40;
            // 
            // PrzyciskDrukuj
            // 
            this.PrzyciskDrukuj.Location = new System.Drawing.Point(133, 605);
            this.PrzyciskDrukuj.Name = "PrzyciskDrukuj";
            this.PrzyciskDrukuj.Size = new System.Drawing.Size(80, 22);
            this.PrzyciskDrukuj.StyleController = this.layoutControl1;
            this.PrzyciskDrukuj.TabIndex = 39;
            this.PrzyciskDrukuj.Text = "Drukuj";
            this.PrzyciskDrukuj.Click += new System.EventHandler(this.PrzyciskDrukuj_Click);
            // 
            // PrzyciskDrukujDokumenty
            // 
            this.PrzyciskDrukujDokumenty.Location = new System.Drawing.Point(8, 605);
            this.PrzyciskDrukujDokumenty.Name = "PrzyciskDrukujDokumenty";
            this.PrzyciskDrukujDokumenty.Size = new System.Drawing.Size(117, 22);
            this.PrzyciskDrukujDokumenty.StyleController = this.layoutControl1;
            this.PrzyciskDrukujDokumenty.TabIndex = 38;
            this.PrzyciskDrukujDokumenty.Text = "Podgląd wydruku";
            this.PrzyciskDrukujDokumenty.Click += new System.EventHandler(this.PrzyciskDrukujDokumenty_Click);
            // 
            // kompletny
            // 
            this.kompletny.EditValue = true;
            this.kompletny.Location = new System.Drawing.Point(18, 231);
            this.kompletny.Name = "kompletny";
            this.kompletny.Properties.Caption = "Pojazd jest kompletny";
            this.kompletny.Size = new System.Drawing.Size(228, 19);
            this.kompletny.StyleController = this.layoutControl1;
            this.kompletny.TabIndex = 37;
            this.kompletny.CheckedChanged += new System.EventHandler(this.kompletny_CheckedChanged);
            // 
            // dowod_rejestracyjny
            // 
            this.dowod_rejestracyjny.Location = new System.Drawing.Point(448, 199);
            this.dowod_rejestracyjny.Name = "dowod_rejestracyjny";
            this.dowod_rejestracyjny.Size = new System.Drawing.Size(381, 20);
            this.dowod_rejestracyjny.StyleController = this.layoutControl1;
            this.dowod_rejestracyjny.TabIndex = 36;
            // 
            // pojazd_kategoria
            // 
            this.pojazd_kategoria.Location = new System.Drawing.Point(243, 159);
            this.pojazd_kategoria.Name = "pojazd_kategoria";
            this.pojazd_kategoria.Size = new System.Drawing.Size(135, 20);
            this.pojazd_kategoria.StyleController = this.layoutControl1;
            superToolTip1.AllowHtmlText = DevExpress.Utils.DefaultBoolean.True;
            toolTipTitleItem1.Text = "Kategoria pojazdu";
            toolTipItem1.LeftIndent = 6;
            toolTipItem1.Text = "Możesz ją wpisać ręcznie lub wybrać w oknie, które zostanie wyświetlone po kliknię" +
    "ciu odsyłacza <b>Wybierz</b>.";
            superToolTip1.Items.Add(toolTipTitleItem1);
            superToolTip1.Items.Add(toolTipItem1);
            this.pojazd_kategoria.SuperTip = superToolTip1;
            this.pojazd_kategoria.TabIndex = 35;
            // 
            // pojazd_rok_produkcji
            // 
            this.pojazd_rok_produkcji.Location = new System.Drawing.Point(336, 183);
            this.pojazd_rok_produkcji.Name = "pojazd_rok_produkcji";
            this.pojazd_rok_produkcji.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.pojazd_rok_produkcji.Size = new System.Drawing.Size(96, 20);
            this.pojazd_rok_produkcji.StyleController = this.layoutControl1;
            this.pojazd_rok_produkcji.TabIndex = 34;
            // 
            // Kontener_kod_odpadu
            // 
            this.Kontener_kod_odpadu.EditValue = "Wybierz";
            this.Kontener_kod_odpadu.Location = new System.Drawing.Point(76, 496);
            this.Kontener_kod_odpadu.Name = "Kontener_kod_odpadu";
            this.Kontener_kod_odpadu.Properties.Appearance.BackColor = System.Drawing.Color.Transparent;
            this.Kontener_kod_odpadu.Properties.Appearance.Options.UseBackColor = true;
            this.Kontener_kod_odpadu.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder;
            this.Kontener_kod_odpadu.Size = new System.Drawing.Size(100, 18);
            this.Kontener_kod_odpadu.StyleController = this.layoutControl1;
            this.Kontener_kod_odpadu.TabIndex = 32;
            this.Kontener_kod_odpadu.OpenLink += new DevExpress.XtraEditors.Controls.OpenLinkEventHandler(this.kod_odpadu_OpenLink);
            // 
            // pojazd_wartosc
            // 
            this.pojazd_wartosc.Location = new System.Drawing.Point(331, 207);
            this.pojazd_wartosc.Name = "pojazd_wartosc";
            this.pojazd_wartosc.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.pojazd_wartosc.Size = new System.Drawing.Size(101, 20);
            this.pojazd_wartosc.StyleController = this.layoutControl1;
            this.pojazd_wartosc.TabIndex = 31;
            // 
            // pojazd_masa_biezaca
            // 
            this.pojazd_masa_biezaca.Location = new System.Drawing.Point(103, 207);
            this.pojazd_masa_biezaca.Name = "pojazd_masa_biezaca";
            this.pojazd_masa_biezaca.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.pojazd_masa_biezaca.Size = new System.Drawing.Size(160, 20);
            this.pojazd_masa_biezaca.StyleController = this.layoutControl1;
            toolTipTitleItem2.Text = "Masa z wagi";
            toolTipItem2.LeftIndent = 6;
            toolTipItem2.Text = "Domyślnie program przepisuje masę własną pojazdu";
            superToolTip2.Items.Add(toolTipTitleItem2);
            superToolTip2.Items.Add(toolTipItem2);
            this.pojazd_masa_biezaca.SuperTip = superToolTip2;
            this.pojazd_masa_biezaca.TabIndex = 30;
            this.pojazd_masa_biezaca.EditValueChanged += new System.EventHandler(this.pojazd_masa_biezaca_EditValueChanged);
            // 
            // pojazd_masa_wlasna
            // 
            this.pojazd_masa_wlasna.Location = new System.Drawing.Point(107, 183);
            this.pojazd_masa_wlasna.Name = "pojazd_masa_wlasna";
            this.pojazd_masa_wlasna.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.pojazd_masa_wlasna.Size = new System.Drawing.Size(156, 20);
            this.pojazd_masa_wlasna.StyleController = this.layoutControl1;
            toolTipTitleItem3.Text = "Masa własna [kg]";
            toolTipItem3.LeftIndent = 6;
            toolTipItem3.Text = "Masa pojazdu z dowodu rejestracyjnego pomniejszona o 40 kg.";
            superToolTip3.Items.Add(toolTipTitleItem3);
            superToolTip3.Items.Add(toolTipItem3);
            this.pojazd_masa_wlasna.SuperTip = superToolTip3;
            this.pojazd_masa_wlasna.TabIndex = 29;
            this.pojazd_masa_wlasna.EditValueChanged += new System.EventHandler(this.pojazd_masa_wlasna_EditValueChanged);
            // 
            // pojazd_typ
            // 
            this.pojazd_typ.Location = new System.Drawing.Point(41, 159);
            this.pojazd_typ.Name = "pojazd_typ";
            this.pojazd_typ.Size = new System.Drawing.Size(106, 20);
            this.pojazd_typ.StyleController = this.layoutControl1;
            this.pojazd_typ.TabIndex = 28;
            // 
            // pojazd_model
            // 
            this.pojazd_model.Location = new System.Drawing.Point(180, 135);
            this.pojazd_model.Name = "pojazd_model";
            this.pojazd_model.Size = new System.Drawing.Size(134, 20);
            this.pojazd_model.StyleController = this.layoutControl1;
            this.pojazd_model.TabIndex = 27;
            // 
            // pojazd_marka
            // 
            this.pojazd_marka.Location = new System.Drawing.Point(52, 135);
            this.pojazd_marka.Name = "pojazd_marka";
            this.pojazd_marka.Size = new System.Drawing.Size(91, 20);
            this.pojazd_marka.StyleController = this.layoutControl1;
            this.pojazd_marka.TabIndex = 26;
            // 
            // link_wybierz_pojazd
            // 
            this.link_wybierz_pojazd.EditValue = "Wybierz";
            this.link_wybierz_pojazd.Location = new System.Drawing.Point(318, 135);
            this.link_wybierz_pojazd.Name = "link_wybierz_pojazd";
            this.link_wybierz_pojazd.Properties.Appearance.BackColor = System.Drawing.Color.Transparent;
            this.link_wybierz_pojazd.Properties.Appearance.Options.UseBackColor = true;
            this.link_wybierz_pojazd.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder;
            this.link_wybierz_pojazd.Size = new System.Drawing.Size(60, 18);
            this.link_wybierz_pojazd.StyleController = this.layoutControl1;
            this.link_wybierz_pojazd.TabIndex = 14;
            this.link_wybierz_pojazd.OpenLink += new DevExpress.XtraEditors.Controls.OpenLinkEventHandler(this.link_wybierz_pojazd_OpenLink);
            // 
            // liczba_tablic
            // 
            this.liczba_tablic.EditValue = new decimal(new int[] {
            2,
            0,
            0,
            0});
            this.liczba_tablic.Location = new System.Drawing.Point(755, 135);
            this.liczba_tablic.Name = "liczba_tablic";
            this.liczba_tablic.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.liczba_tablic.Size = new System.Drawing.Size(74, 20);
            this.liczba_tablic.StyleController = this.layoutControl1;
            this.liczba_tablic.TabIndex = 23;
            // 
            // karta_pojazdu
            // 
            this.karta_pojazdu.Location = new System.Drawing.Point(520, 159);
            this.karta_pojazdu.Name = "karta_pojazdu";
            this.karta_pojazdu.Size = new System.Drawing.Size(169, 20);
            this.karta_pojazdu.StyleController = this.layoutControl1;
            this.karta_pojazdu.TabIndex = 22;
            // 
            // upowazniony_miasto
            // 
            this.upowazniony_miasto.Location = new System.Drawing.Point(661, 437);
            this.upowazniony_miasto.Name = "upowazniony_miasto";
            this.upowazniony_miasto.Size = new System.Drawing.Size(189, 20);
            this.upowazniony_miasto.StyleController = this.layoutControl1;
            this.upowazniony_miasto.TabIndex = 20;
            // 
            // upowazniony_kod_pocztowy
            // 
            this.upowazniony_kod_pocztowy.Location = new System.Drawing.Point(535, 437);
            this.upowazniony_kod_pocztowy.Name = "upowazniony_kod_pocztowy";
            this.upowazniony_kod_pocztowy.Size = new System.Drawing.Size(58, 20);
            this.upowazniony_kod_pocztowy.StyleController = this.layoutControl1;
            this.upowazniony_kod_pocztowy.TabIndex = 19;
            // 
            // uwagi
            // 
            this.uwagi.Location = new System.Drawing.Point(348, 498);
            this.uwagi.Name = "uwagi";
            this.uwagi.Size = new System.Drawing.Size(501, 94);
            this.uwagi.StyleController = this.layoutControl1;
            this.uwagi.TabIndex = 24;
            // 
            // upowazniony_lokal
            // 
            this.upowazniony_lokal.Location = new System.Drawing.Point(787, 413);
            this.upowazniony_lokal.Name = "upowazniony_lokal";
            this.upowazniony_lokal.Size = new System.Drawing.Size(63, 20);
            this.upowazniony_lokal.StyleController = this.layoutControl1;
            this.upowazniony_lokal.TabIndex = 18;
            // 
            // upowazniony_ulica
            // 
            this.upowazniony_ulica.Location = new System.Drawing.Point(490, 413);
            this.upowazniony_ulica.Name = "upowazniony_ulica";
            this.upowazniony_ulica.Size = new System.Drawing.Size(247, 20);
            this.upowazniony_ulica.StyleController = this.layoutControl1;
            this.upowazniony_ulica.TabIndex = 17;
            // 
            // upowazniony_nazwa
            // 
            this.upowazniony_nazwa.Location = new System.Drawing.Point(463, 365);
            this.upowazniony_nazwa.Name = "upowazniony_nazwa";
            this.upowazniony_nazwa.Size = new System.Drawing.Size(279, 20);
            this.upowazniony_nazwa.StyleController = this.layoutControl1;
            this.upowazniony_nazwa.TabIndex = 21;
            // 
            // wlasciciel_nazwa
            // 
            this.wlasciciel_nazwa.Location = new System.Drawing.Point(12, 367);
            this.wlasciciel_nazwa.Name = "wlasciciel_nazwa";
            this.wlasciciel_nazwa.Size = new System.Drawing.Size(259, 20);
            this.wlasciciel_nazwa.StyleController = this.layoutControl1;
            this.wlasciciel_nazwa.TabIndex = 20;
            // 
            // wlasciciel_miasto
            // 
            this.wlasciciel_miasto.Location = new System.Drawing.Point(209, 439);
            this.wlasciciel_miasto.Name = "wlasciciel_miasto";
            this.wlasciciel_miasto.Size = new System.Drawing.Size(169, 20);
            this.wlasciciel_miasto.StyleController = this.layoutControl1;
            this.wlasciciel_miasto.TabIndex = 19;
            // 
            // wlasciciel_kod_pocztowy
            // 
            this.wlasciciel_kod_pocztowy.Location = new System.Drawing.Point(84, 439);
            this.wlasciciel_kod_pocztowy.Name = "wlasciciel_kod_pocztowy";
            this.wlasciciel_kod_pocztowy.Size = new System.Drawing.Size(57, 20);
            this.wlasciciel_kod_pocztowy.StyleController = this.layoutControl1;
            this.wlasciciel_kod_pocztowy.TabIndex = 18;
            // 
            // wlasciciel_lokal
            // 
            this.wlasciciel_lokal.Location = new System.Drawing.Point(318, 415);
            this.wlasciciel_lokal.Name = "wlasciciel_lokal";
            this.wlasciciel_lokal.Size = new System.Drawing.Size(60, 20);
            this.wlasciciel_lokal.StyleController = this.layoutControl1;
            this.wlasciciel_lokal.TabIndex = 17;
            // 
            // wlasciciel_ulica
            // 
            this.wlasciciel_ulica.Location = new System.Drawing.Point(39, 415);
            this.wlasciciel_ulica.Name = "wlasciciel_ulica";
            this.wlasciciel_ulica.Size = new System.Drawing.Size(229, 20);
            this.wlasciciel_ulica.StyleController = this.layoutControl1;
            this.wlasciciel_ulica.TabIndex = 16;
            // 
            // znak_panstwa
            // 
            this.znak_panstwa.EditValue = "PL";
            this.znak_panstwa.Location = new System.Drawing.Point(765, 159);
            this.znak_panstwa.Name = "znak_panstwa";
            this.znak_panstwa.Size = new System.Drawing.Size(64, 20);
            this.znak_panstwa.StyleController = this.layoutControl1;
            this.znak_panstwa.TabIndex = 12;
            // 
            // numer_vin
            // 
            this.numer_vin.Location = new System.Drawing.Point(448, 239);
            this.numer_vin.Name = "numer_vin";
            this.numer_vin.Properties.Mask.EditMask = "[a-zA-Z0-9,/,(,)]{4,20}";
            this.numer_vin.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx;
            this.numer_vin.Size = new System.Drawing.Size(390, 20);
            this.numer_vin.StyleController = this.layoutControl1;
            this.numer_vin.TabIndex = 11;
            // 
            // numer_rejestracyjny
            // 
            this.numer_rejestracyjny.Location = new System.Drawing.Point(592, 135);
            this.numer_rejestracyjny.Name = "numer_rejestracyjny";
            this.numer_rejestracyjny.Size = new System.Drawing.Size(97, 20);
            this.numer_rejestracyjny.StyleController = this.layoutControl1;
            this.numer_rejestracyjny.TabIndex = 10;
            // 
            // DataWystawienia
            // 
            this.DataWystawienia.EditValue = new System.DateTime(2009, 1, 22, 23, 57, 16, 0);
            this.DataWystawienia.Location = new System.Drawing.Point(403, 31);
            this.DataWystawienia.Name = "DataWystawienia";
            this.DataWystawienia.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.DataWystawienia.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.DataWystawienia.Size = new System.Drawing.Size(97, 20);
            this.DataWystawienia.StyleController = this.layoutControl1;
            this.DataWystawienia.TabIndex = 8;
            // 
            // link_seria_dokumentow
            // 
            this.link_seria_dokumentow.EditValue = "Seria";
            this.link_seria_dokumentow.Location = new System.Drawing.Point(201, 31);
            this.link_seria_dokumentow.Name = "link_seria_dokumentow";
            this.link_seria_dokumentow.Properties.Appearance.BackColor = System.Drawing.Color.Transparent;
            this.link_seria_dokumentow.Properties.Appearance.Options.UseBackColor = true;
            this.link_seria_dokumentow.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder;
            this.link_seria_dokumentow.Size = new System.Drawing.Size(113, 18);
            this.link_seria_dokumentow.StyleController = this.layoutControl1;
            this.link_seria_dokumentow.TabIndex = 7;
            // 
            // PrzyciskAnuluj
            // 
            this.PrzyciskAnuluj.Appearance.ForeColor = System.Drawing.Color.Red;
            this.PrzyciskAnuluj.Appearance.Options.UseForeColor = true;
            this.PrzyciskAnuluj.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.PrzyciskAnuluj.Location = new System.Drawing.Point(540, 605);
            this.PrzyciskAnuluj.Name = "PrzyciskAnuluj";
            this.PrzyciskAnuluj.Size = new System.Drawing.Size(90, 22);
            this.PrzyciskAnuluj.StyleController = this.layoutControl1;
            this.PrzyciskAnuluj.TabIndex = 5;
            this.PrzyciskAnuluj.Text = "Anuluj";
            // 
            // PrzyciskOK
            // 
            this.PrzyciskOK.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.PrzyciskOK.Appearance.Options.UseFont = true;
            this.PrzyciskOK.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.PrzyciskOK.Location = new System.Drawing.Point(764, 605);
            this.PrzyciskOK.Name = "PrzyciskOK";
            this.PrzyciskOK.Size = new System.Drawing.Size(90, 22);
            this.PrzyciskOK.StyleController = this.layoutControl1;
            this.PrzyciskOK.TabIndex = 4;
            this.PrzyciskOK.Text = "Zapisz";
            this.PrzyciskOK.Click += new System.EventHandler(this.PrzyciskOK_Click);
            // 
            // Numer
            // 
            this.Numer.Location = new System.Drawing.Point(43, 31);
            this.Numer.Name = "Numer";
            this.Numer.Size = new System.Drawing.Size(154, 20);
            this.Numer.StyleController = this.layoutControl1;
            this.Numer.TabIndex = 6;
            // 
            // layoutControlGroup1
            // 
            this.layoutControlGroup1.CustomizationFormText = "Root";
            this.layoutControlGroup1.Items.AddRange(new DevExpress.XtraLayout.BaseLayoutItem[] {
            this.emptySpaceItem2,
            this.emptySpaceItem3,
            this.layoutControlItem1,
            this.layoutControlItem2,
            this.layoutControlGroup5,
            this.layoutControlGroup6,
            this.layoutControlGroup9,
            this.layoutControlGroup2,
            this.layoutControlItem40,
            this.layoutControlItem27,
            this.layoutControlItem44,
            this.emptySpaceItem5,
            this.layoutControlItem45,
            this.emptySpaceItem6,
            this.layoutControlGroup8,
            this.tabbedControlGroup1});
            this.layoutControlGroup1.Location = new System.Drawing.Point(0, 0);
            this.layoutControlGroup1.Name = "Root";
            this.layoutControlGroup1.Padding = new DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3);
            this.layoutControlGroup1.Size = new System.Drawing.Size(862, 635);
            this.layoutControlGroup1.Text = "Root";
            this.layoutControlGroup1.TextVisible = false;
            // 
            // emptySpaceItem2
            // 
            this.emptySpaceItem2.AllowHotTrack = false;
            this.emptySpaceItem2.CustomizationFormText = "emptySpaceItem2";
            this.emptySpaceItem2.Location = new System.Drawing.Point(307, 597);
            this.emptySpaceItem2.Name = "emptySpaceItem2";
            this.emptySpaceItem2.Size = new System.Drawing.Size(225, 30);
            this.emptySpaceItem2.Text = "emptySpaceItem2";
            this.emptySpaceItem2.TextSize = new System.Drawing.Size(0, 0);
            // 
            // emptySpaceItem3
            // 
            this.emptySpaceItem3.AllowHotTrack = false;
            this.emptySpaceItem3.CustomizationFormText = "emptySpaceItem3";
            this.emptySpaceItem3.Location = new System.Drawing.Point(213, 597);
            this.emptySpaceItem3.Name = "emptySpaceItem3";
            this.emptySpaceItem3.Size = new System.Drawing.Size(94, 30);
            this.emptySpaceItem3.Text = "emptySpaceItem3";
            this.emptySpaceItem3.TextSize = new System.Drawing.Size(0, 0);
            // 
            // layoutControlItem1
            // 
            this.layoutControlItem1.Control = this.PrzyciskOK;
            this.layoutControlItem1.CustomizationFormText = "layoutControlItem1";
            this.layoutControlItem1.Location = new System.Drawing.Point(756, 597);
            this.layoutControlItem1.MaxSize = new System.Drawing.Size(98, 30);
            this.layoutControlItem1.MinSize = new System.Drawing.Size(98, 30);
            this.layoutControlItem1.Name = "layoutControlItem1";
            this.layoutControlItem1.Padding = new DevExpress.XtraLayout.Utils.Padding(4, 4, 4, 4);
            this.layoutControlItem1.Size = new System.Drawing.Size(98, 30);
            this.layoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem1.Text = "layoutControlItem1";
            this.layoutControlItem1.TextSize = new System.Drawing.Size(0, 0);
            this.layoutControlItem1.TextToControlDistance = 0;
            this.layoutControlItem1.TextVisible = false;
            // 
            // layoutControlItem2
            // 
            this.layoutControlItem2.Control = this.PrzyciskAnuluj;
            this.layoutControlItem2.CustomizationFormText = "layoutControlItem2";
            this.layoutControlItem2.Location = new System.Drawing.Point(532, 597);
            this.layoutControlItem2.MaxSize = new System.Drawing.Size(98, 30);
            this.layoutControlItem2.MinSize = new System.Drawing.Size(98, 30);
            this.layoutControlItem2.Name = "layoutControlItem2";
            this.layoutControlItem2.Padding = new DevExpress.XtraLayout.Utils.Padding(4, 4, 4, 4);
            this.layoutControlItem2.Size = new System.Drawing.Size(98, 30);
            this.layoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem2.Text = "layoutControlItem2";
            this.layoutControlItem2.TextSize = new System.Drawing.Size(0, 0);
            this.layoutControlItem2.TextToControlDistance = 0;
            this.layoutControlItem2.TextVisible = false;
            // 
            // layoutControlGroup5
            // 
            this.layoutControlGroup5.AppearanceGroup.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.layoutControlGroup5.AppearanceGroup.Options.UseFont = true;
            this.layoutControlGroup5.CustomizationFormText = "Właściciel pojazdu";
            this.layoutControlGroup5.Items.AddRange(new DevExpress.XtraLayout.BaseLayoutItem[] {
            this.layoutControlItem14,
            this.layoutControlItem15,
            this.layoutControlItem16,
            this.layoutControlItem17,
            this.layoutControlItem18,
            this.layoutControlItem41,
            this.layoutControlItem47,
            this.layoutControlItem8,
            this.emptySpaceItem8,
            this.layoutControlItem10,
            this.layoutControlItem12,
            this.layoutControlItem13});
            this.layoutControlGroup5.Location = new System.Drawing.Point(0, 292);
            this.layoutControlGroup5.Name = "layoutControlGroup5";
            this.layoutControlGroup5.Padding = new DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3);
            this.layoutControlGroup5.Size = new System.Drawing.Size(382, 171);
            this.layoutControlGroup5.Text = "Właściciel pojazdu";
            // 
            // layoutControlItem14
            // 
            this.layoutControlItem14.Control = this.wlasciciel_ulica;
            this.layoutControlItem14.CustomizationFormText = "Ulica";
            this.layoutControlItem14.Location = new System.Drawing.Point(0, 92);
            this.layoutControlItem14.MaxSize = new System.Drawing.Size(260, 24);
            this.layoutControlItem14.MinSize = new System.Drawing.Size(260, 24);
            this.layoutControlItem14.Name = "layoutControlItem14";
            this.layoutControlItem14.Size = new System.Drawing.Size(260, 24);
            this.layoutControlItem14.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem14.Text = "Ulica";
            this.layoutControlItem14.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem14.TextSize = new System.Drawing.Size(22, 13);
            this.layoutControlItem14.TextToControlDistance = 5;
            // 
            // layoutControlItem15
            // 
            this.layoutControlItem15.Control = this.wlasciciel_lokal;
            this.layoutControlItem15.CustomizationFormText = "Nr lokalu";
            this.layoutControlItem15.Location = new System.Drawing.Point(260, 92);
            this.layoutControlItem15.MaxSize = new System.Drawing.Size(110, 24);
            this.layoutControlItem15.MinSize = new System.Drawing.Size(110, 24);
            this.layoutControlItem15.Name = "layoutControlItem15";
            this.layoutControlItem15.Size = new System.Drawing.Size(110, 24);
            this.layoutControlItem15.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem15.Text = "Nr lokalu";
            this.layoutControlItem15.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem15.TextSize = new System.Drawing.Size(41, 13);
            this.layoutControlItem15.TextToControlDistance = 5;
            // 
            // layoutControlItem16
            // 
            this.layoutControlItem16.Control = this.wlasciciel_kod_pocztowy;
            this.layoutControlItem16.CustomizationFormText = "Kod pocztowy";
            this.layoutControlItem16.Location = new System.Drawing.Point(0, 116);
            this.layoutControlItem16.MaxSize = new System.Drawing.Size(133, 24);
            this.layoutControlItem16.MinSize = new System.Drawing.Size(133, 24);
            this.layoutControlItem16.Name = "layoutControlItem16";
            this.layoutControlItem16.Size = new System.Drawing.Size(133, 24);
            this.layoutControlItem16.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem16.Text = "Kod pocztowy";
            this.layoutControlItem16.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem16.TextSize = new System.Drawing.Size(67, 13);
            this.layoutControlItem16.TextToControlDistance = 5;
            // 
            // layoutControlItem17
            // 
            this.layoutControlItem17.Control = this.wlasciciel_miasto;
            this.layoutControlItem17.CustomizationFormText = "Miejscowość";
            this.layoutControlItem17.Location = new System.Drawing.Point(133, 116);
            this.layoutControlItem17.MaxSize = new System.Drawing.Size(237, 24);
            this.layoutControlItem17.MinSize = new System.Drawing.Size(237, 24);
            this.layoutControlItem17.Name = "layoutControlItem17";
            this.layoutControlItem17.Size = new System.Drawing.Size(237, 24);
            this.layoutControlItem17.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem17.Text = "Miejscowość";
            this.layoutControlItem17.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem17.TextSize = new System.Drawing.Size(59, 13);
            this.layoutControlItem17.TextToControlDistance = 5;
            // 
            // layoutControlItem18
            // 
            this.layoutControlItem18.Control = this.wlasciciel_nazwa;
            this.layoutControlItem18.CustomizationFormText = "Imię i nazwisko (nazwa)";
            this.layoutControlItem18.Location = new System.Drawing.Point(0, 26);
            this.layoutControlItem18.MaxSize = new System.Drawing.Size(263, 42);
            this.layoutControlItem18.MinSize = new System.Drawing.Size(263, 42);
            this.layoutControlItem18.Name = "layoutControlItem18";
            this.layoutControlItem18.Size = new System.Drawing.Size(263, 42);
            this.layoutControlItem18.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem18.Text = "Imię i nazwisko (nazwa)";
            this.layoutControlItem18.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem18.TextLocation = DevExpress.Utils.Locations.Top;
            this.layoutControlItem18.TextSize = new System.Drawing.Size(113, 13);
            this.layoutControlItem18.TextToControlDistance = 5;
            // 
            // layoutControlItem41
            // 
            this.layoutControlItem41.Control = this.wlasciciel_obywatelstwo;
            this.layoutControlItem41.CustomizationFormText = "Obywatelstwo";
            this.layoutControlItem41.Location = new System.Drawing.Point(263, 26);
            this.layoutControlItem41.MaxSize = new System.Drawing.Size(107, 42);
            this.layoutControlItem41.MinSize = new System.Drawing.Size(107, 42);
            this.layoutControlItem41.Name = "layoutControlItem41";
            this.layoutControlItem41.Size = new System.Drawing.Size(107, 42);
            this.layoutControlItem41.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem41.Text = "Obywatelstwo";
            this.layoutControlItem41.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem41.TextLocation = DevExpress.Utils.Locations.Top;
            this.layoutControlItem41.TextSize = new System.Drawing.Size(69, 13);
            this.layoutControlItem41.TextToControlDistance = 5;
            // 
            // layoutControlItem47
            // 
            this.layoutControlItem47.Control = this.Pesel;
            this.layoutControlItem47.CustomizationFormText = "Pesel";
            this.layoutControlItem47.Location = new System.Drawing.Point(0, 68);
            this.layoutControlItem47.Name = "layoutControlItem47";
            this.layoutControlItem47.Size = new System.Drawing.Size(159, 24);
            this.layoutControlItem47.Text = "Pesel";
            this.layoutControlItem47.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem47.TextSize = new System.Drawing.Size(25, 13);
            this.layoutControlItem47.TextToControlDistance = 5;
            // 
            // layoutControlItem8
            // 
            this.layoutControlItem8.Control = this.Wlasciciel_DowodOsobisty;
            this.layoutControlItem8.CustomizationFormText = "Dowód osobisty";
            this.layoutControlItem8.Location = new System.Drawing.Point(159, 68);
            this.layoutControlItem8.MaxSize = new System.Drawing.Size(211, 24);
            this.layoutControlItem8.MinSize = new System.Drawing.Size(211, 24);
            this.layoutControlItem8.Name = "layoutControlItem8";
            this.layoutControlItem8.Size = new System.Drawing.Size(211, 24);
            this.layoutControlItem8.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem8.Text = "Dowód osobisty";
            this.layoutControlItem8.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem8.TextSize = new System.Drawing.Size(76, 13);
            this.layoutControlItem8.TextToControlDistance = 5;
            // 
            // emptySpaceItem8
            // 
            this.emptySpaceItem8.AllowHotTrack = false;
            this.emptySpaceItem8.CustomizationFormText = "emptySpaceItem8";
            this.emptySpaceItem8.Location = new System.Drawing.Point(215, 0);
            this.emptySpaceItem8.Name = "emptySpaceItem8";
            this.emptySpaceItem8.Size = new System.Drawing.Size(24, 26);
            this.emptySpaceItem8.Text = "emptySpaceItem8";
            this.emptySpaceItem8.TextSize = new System.Drawing.Size(0, 0);
            this.emptySpaceItem8.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never;
            // 
            // layoutControlItem10
            // 
            this.layoutControlItem10.AppearanceItemCaption.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.layoutControlItem10.AppearanceItemCaption.Options.UseFont = true;
            this.layoutControlItem10.Control = this.wlasciciel_szukaj;
            this.layoutControlItem10.CustomizationFormText = "Szukaj";
            this.layoutControlItem10.Location = new System.Drawing.Point(0, 0);
            this.layoutControlItem10.MaxSize = new System.Drawing.Size(185, 24);
            this.layoutControlItem10.MinSize = new System.Drawing.Size(185, 24);
            this.layoutControlItem10.Name = "layoutControlItem10";
            this.layoutControlItem10.Size = new System.Drawing.Size(185, 26);
            this.layoutControlItem10.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem10.Text = "Szukaj";
            this.layoutControlItem10.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem10.TextLocation = DevExpress.Utils.Locations.Default;
            this.layoutControlItem10.TextSize = new System.Drawing.Size(38, 13);
            this.layoutControlItem10.TextToControlDistance = 5;
            this.layoutControlItem10.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never;
            // 
            // layoutControlItem12
            // 
            this.layoutControlItem12.Control = this.Wlasciciel_Typ;
            this.layoutControlItem12.CustomizationFormText = "Typ";
            this.layoutControlItem12.Location = new System.Drawing.Point(239, 0);
            this.layoutControlItem12.MaxSize = new System.Drawing.Size(131, 24);
            this.layoutControlItem12.MinSize = new System.Drawing.Size(131, 24);
            this.layoutControlItem12.Name = "layoutControlItem12";
            this.layoutControlItem12.Size = new System.Drawing.Size(131, 26);
            this.layoutControlItem12.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem12.Text = "Typ";
            this.layoutControlItem12.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem12.TextSize = new System.Drawing.Size(18, 13);
            this.layoutControlItem12.TextToControlDistance = 5;
            this.layoutControlItem12.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never;
            // 
            // layoutControlItem13
            // 
            this.layoutControlItem13.Control = this.PrzyciskZapiszKontrahenta;
            this.layoutControlItem13.CustomizationFormText = "layoutControlItem13";
            this.layoutControlItem13.Location = new System.Drawing.Point(185, 0);
            this.layoutControlItem13.MaxSize = new System.Drawing.Size(30, 26);
            this.layoutControlItem13.MinSize = new System.Drawing.Size(30, 26);
            this.layoutControlItem13.Name = "layoutControlItem13";
            this.layoutControlItem13.Size = new System.Drawing.Size(30, 26);
            this.layoutControlItem13.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem13.Text = "layoutControlItem13";
            this.layoutControlItem13.TextSize = new System.Drawing.Size(0, 0);
            this.layoutControlItem13.TextToControlDistance = 0;
            this.layoutControlItem13.TextVisible = false;
            this.layoutControlItem13.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never;
            // 
            // layoutControlGroup6
            // 
            this.layoutControlGroup6.AppearanceGroup.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.layoutControlGroup6.AppearanceGroup.Options.UseFont = true;
            this.layoutControlGroup6.CustomizationFormText = "Osoba upoważniona przez właściciela (jeżeli występuje)";
            this.layoutControlGroup6.Items.AddRange(new DevExpress.XtraLayout.BaseLayoutItem[] {
            this.layoutControlItem19,
            this.layoutControlItem20,
            this.layoutControlItem21,
            this.layoutControlItem22,
            this.layoutControlItem23,
            this.layoutControlItem42,
            this.emptySpaceItem7,
            this.layoutControlItem11,
            this.layoutControlItem50,
            this.layoutControlItem51});
            this.layoutControlGroup6.Location = new System.Drawing.Point(451, 292);
            this.layoutControlGroup6.Name = "layoutControlGroup6";
            this.layoutControlGroup6.Padding = new DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3);
            this.layoutControlGroup6.Size = new System.Drawing.Size(403, 171);
            this.layoutControlGroup6.Text = "Osoba upoważniona przez właściciela (jeżeli występuje)";
            // 
            // layoutControlItem19
            // 
            this.layoutControlItem19.Control = this.upowazniony_nazwa;
            this.layoutControlItem19.CustomizationFormText = "Imię i nazwisko (nazwa)";
            this.layoutControlItem19.Location = new System.Drawing.Point(0, 24);
            this.layoutControlItem19.MaxSize = new System.Drawing.Size(283, 42);
            this.layoutControlItem19.MinSize = new System.Drawing.Size(283, 42);
            this.layoutControlItem19.Name = "layoutControlItem19";
            this.layoutControlItem19.Size = new System.Drawing.Size(283, 42);
            this.layoutControlItem19.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem19.Text = "Imię i nazwisko (nazwa)";
            this.layoutControlItem19.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem19.TextLocation = DevExpress.Utils.Locations.Top;
            this.layoutControlItem19.TextSize = new System.Drawing.Size(113, 13);
            this.layoutControlItem19.TextToControlDistance = 5;
            // 
            // layoutControlItem20
            // 
            this.layoutControlItem20.Control = this.upowazniony_ulica;
            this.layoutControlItem20.CustomizationFormText = "Ulica";
            this.layoutControlItem20.Location = new System.Drawing.Point(0, 90);
            this.layoutControlItem20.MaxSize = new System.Drawing.Size(278, 24);
            this.layoutControlItem20.MinSize = new System.Drawing.Size(278, 24);
            this.layoutControlItem20.Name = "layoutControlItem20";
            this.layoutControlItem20.Size = new System.Drawing.Size(278, 24);
            this.layoutControlItem20.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem20.Text = "Ulica";
            this.layoutControlItem20.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem20.TextSize = new System.Drawing.Size(22, 13);
            this.layoutControlItem20.TextToControlDistance = 5;
            // 
            // layoutControlItem21
            // 
            this.layoutControlItem21.Control = this.upowazniony_lokal;
            this.layoutControlItem21.CustomizationFormText = "Nr lokalu";
            this.layoutControlItem21.Location = new System.Drawing.Point(278, 90);
            this.layoutControlItem21.MaxSize = new System.Drawing.Size(113, 24);
            this.layoutControlItem21.MinSize = new System.Drawing.Size(113, 24);
            this.layoutControlItem21.Name = "layoutControlItem21";
            this.layoutControlItem21.Size = new System.Drawing.Size(113, 24);
            this.layoutControlItem21.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem21.Text = "Nr lokalu";
            this.layoutControlItem21.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem21.TextSize = new System.Drawing.Size(41, 13);
            this.layoutControlItem21.TextToControlDistance = 5;
            // 
            // layoutControlItem22
            // 
            this.layoutControlItem22.Control = this.upowazniony_kod_pocztowy;
            this.layoutControlItem22.CustomizationFormText = "Kod pocztowy";
            this.layoutControlItem22.Location = new System.Drawing.Point(0, 114);
            this.layoutControlItem22.MaxSize = new System.Drawing.Size(134, 24);
            this.layoutControlItem22.MinSize = new System.Drawing.Size(134, 24);
            this.layoutControlItem22.Name = "layoutControlItem22";
            this.layoutControlItem22.Size = new System.Drawing.Size(134, 26);
            this.layoutControlItem22.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem22.Text = "Kod pocztowy";
            this.layoutControlItem22.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem22.TextSize = new System.Drawing.Size(67, 13);
            this.layoutControlItem22.TextToControlDistance = 5;
            // 
            // layoutControlItem23
            // 
            this.layoutControlItem23.Control = this.upowazniony_miasto;
            this.layoutControlItem23.CustomizationFormText = "Miejscowość";
            this.layoutControlItem23.Location = new System.Drawing.Point(134, 114);
            this.layoutControlItem23.MaxSize = new System.Drawing.Size(257, 24);
            this.layoutControlItem23.MinSize = new System.Drawing.Size(257, 24);
            this.layoutControlItem23.Name = "layoutControlItem23";
            this.layoutControlItem23.Size = new System.Drawing.Size(257, 26);
            this.layoutControlItem23.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem23.Text = "Miejscowość";
            this.layoutControlItem23.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem23.TextSize = new System.Drawing.Size(59, 13);
            this.layoutControlItem23.TextToControlDistance = 5;
            // 
            // layoutControlItem42
            // 
            this.layoutControlItem42.Control = this.upowazniony_obywatelstwo;
            this.layoutControlItem42.CustomizationFormText = "Obywatelstwo";
            this.layoutControlItem42.Location = new System.Drawing.Point(283, 24);
            this.layoutControlItem42.MaxSize = new System.Drawing.Size(108, 42);
            this.layoutControlItem42.MinSize = new System.Drawing.Size(108, 42);
            this.layoutControlItem42.Name = "layoutControlItem42";
            this.layoutControlItem42.Size = new System.Drawing.Size(108, 42);
            this.layoutControlItem42.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem42.Text = "Obywatelstwo";
            this.layoutControlItem42.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem42.TextLocation = DevExpress.Utils.Locations.Top;
            this.layoutControlItem42.TextSize = new System.Drawing.Size(69, 13);
            this.layoutControlItem42.TextToControlDistance = 5;
            // 
            // emptySpaceItem7
            // 
            this.emptySpaceItem7.AllowHotTrack = false;
            this.emptySpaceItem7.CustomizationFormText = "emptySpaceItem7";
            this.emptySpaceItem7.Location = new System.Drawing.Point(156, 0);
            this.emptySpaceItem7.Name = "emptySpaceItem7";
            this.emptySpaceItem7.Size = new System.Drawing.Size(235, 24);
            this.emptySpaceItem7.Text = "emptySpaceItem7";
            this.emptySpaceItem7.TextSize = new System.Drawing.Size(0, 0);
            this.emptySpaceItem7.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never;
            // 
            // layoutControlItem11
            // 
            this.layoutControlItem11.AppearanceItemCaption.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.layoutControlItem11.AppearanceItemCaption.Options.UseFont = true;
            this.layoutControlItem11.Control = this.upowazniony_szukaj;
            this.layoutControlItem11.CustomizationFormText = "Szukaj";
            this.layoutControlItem11.Location = new System.Drawing.Point(0, 0);
            this.layoutControlItem11.MaxSize = new System.Drawing.Size(156, 24);
            this.layoutControlItem11.MinSize = new System.Drawing.Size(156, 24);
            this.layoutControlItem11.Name = "layoutControlItem11";
            this.layoutControlItem11.Size = new System.Drawing.Size(156, 24);
            this.layoutControlItem11.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem11.Text = "Szukaj";
            this.layoutControlItem11.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem11.TextSize = new System.Drawing.Size(38, 13);
            this.layoutControlItem11.TextToControlDistance = 5;
            this.layoutControlItem11.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never;
            // 
            // layoutControlItem50
            // 
            this.layoutControlItem50.Control = this.UpowaznionyDowod;
            this.layoutControlItem50.CustomizationFormText = "Dowód osobisty";
            this.layoutControlItem50.Location = new System.Drawing.Point(0, 66);
            this.layoutControlItem50.Name = "layoutControlItem50";
            this.layoutControlItem50.Size = new System.Drawing.Size(232, 24);
            this.layoutControlItem50.Text = "Dowód osobisty";
            this.layoutControlItem50.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem50.TextSize = new System.Drawing.Size(76, 13);
            this.layoutControlItem50.TextToControlDistance = 5;
            // 
            // layoutControlItem51
            // 
            this.layoutControlItem51.Control = this.UpowaznionyPesel;
            this.layoutControlItem51.CustomizationFormText = "Pesel";
            this.layoutControlItem51.Location = new System.Drawing.Point(232, 66);
            this.layoutControlItem51.Name = "layoutControlItem51";
            this.layoutControlItem51.Size = new System.Drawing.Size(159, 24);
            this.layoutControlItem51.Text = "Pesel";
            this.layoutControlItem51.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem51.TextSize = new System.Drawing.Size(25, 13);
            this.layoutControlItem51.TextToControlDistance = 5;
            // 
            // layoutControlGroup9
            // 
            this.layoutControlGroup9.AppearanceGroup.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.layoutControlGroup9.AppearanceGroup.Options.UseFont = true;
            this.layoutControlGroup9.CustomizationFormText = "Dane dokumentu";
            this.layoutControlGroup9.Items.AddRange(new DevExpress.XtraLayout.BaseLayoutItem[] {
            this.emptySpaceItem1,
            this.layoutControlItem3,
            this.kontener_link_seria_dokumentow,
            this.layoutControlItem4});
            this.layoutControlGroup9.Location = new System.Drawing.Point(0, 0);
            this.layoutControlGroup9.Name = "layoutControlGroup9";
            this.layoutControlGroup9.Padding = new DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3);
            this.layoutControlGroup9.Size = new System.Drawing.Size(854, 55);
            this.layoutControlGroup9.Text = "Dane dokumentu";
            // 
            // emptySpaceItem1
            // 
            this.emptySpaceItem1.AllowHotTrack = false;
            this.emptySpaceItem1.CustomizationFormText = "Dane dokumentu";
            this.emptySpaceItem1.Location = new System.Drawing.Point(492, 0);
            this.emptySpaceItem1.Name = "emptySpaceItem1";
            this.emptySpaceItem1.Size = new System.Drawing.Size(350, 24);
            this.emptySpaceItem1.Text = "Dane dokumentu";
            this.emptySpaceItem1.TextSize = new System.Drawing.Size(0, 0);
            // 
            // layoutControlItem3
            // 
            this.layoutControlItem3.Control = this.Numer;
            this.layoutControlItem3.CustomizationFormText = "layoutControlItem3";
            this.layoutControlItem3.Location = new System.Drawing.Point(0, 0);
            this.layoutControlItem3.MaxSize = new System.Drawing.Size(189, 24);
            this.layoutControlItem3.MinSize = new System.Drawing.Size(189, 24);
            this.layoutControlItem3.Name = "layoutControlItem3";
            this.layoutControlItem3.Size = new System.Drawing.Size(189, 24);
            this.layoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem3.Text = "Numer";
            this.layoutControlItem3.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem3.TextSize = new System.Drawing.Size(31, 13);
            this.layoutControlItem3.TextToControlDistance = 0;
            // 
            // kontener_link_seria_dokumentow
            // 
            this.kontener_link_seria_dokumentow.Control = this.link_seria_dokumentow;
            this.kontener_link_seria_dokumentow.CustomizationFormText = "kontener_link_seria_dokumentow";
            this.kontener_link_seria_dokumentow.Location = new System.Drawing.Point(189, 0);
            this.kontener_link_seria_dokumentow.MaxSize = new System.Drawing.Size(117, 24);
            this.kontener_link_seria_dokumentow.MinSize = new System.Drawing.Size(117, 24);
            this.kontener_link_seria_dokumentow.Name = "kontener_link_seria_dokumentow";
            this.kontener_link_seria_dokumentow.Size = new System.Drawing.Size(117, 24);
            this.kontener_link_seria_dokumentow.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.kontener_link_seria_dokumentow.Text = "kontener_link_seria_dokumentow";
            this.kontener_link_seria_dokumentow.TextSize = new System.Drawing.Size(0, 0);
            this.kontener_link_seria_dokumentow.TextToControlDistance = 0;
            this.kontener_link_seria_dokumentow.TextVisible = false;
            this.kontener_link_seria_dokumentow.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never;
            // 
            // layoutControlItem4
            // 
            this.layoutControlItem4.Control = this.DataWystawienia;
            this.layoutControlItem4.CustomizationFormText = "layoutControlItem4";
            this.layoutControlItem4.Location = new System.Drawing.Point(306, 0);
            this.layoutControlItem4.MaxSize = new System.Drawing.Size(186, 24);
            this.layoutControlItem4.MinSize = new System.Drawing.Size(186, 24);
            this.layoutControlItem4.Name = "layoutControlItem4";
            this.layoutControlItem4.Size = new System.Drawing.Size(186, 24);
            this.layoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem4.Text = "Data wystawienia";
            this.layoutControlItem4.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem4.TextSize = new System.Drawing.Size(85, 13);
            this.layoutControlItem4.TextToControlDistance = 0;
            // 
            // layoutControlGroup2
            // 
            this.layoutControlGroup2.AppearanceGroup.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.layoutControlGroup2.AppearanceGroup.Options.UseFont = true;
            this.layoutControlGroup2.CustomizationFormText = "Dane pojazdu";
            this.layoutControlGroup2.Items.AddRange(new DevExpress.XtraLayout.BaseLayoutItem[] {
            this.layoutControlGroup7,
            this.masa_info,
            this.layoutControlGroup3,
            this.emptySpaceItem10,
            this.Kontener_Link_DodatkoweDane});
            this.layoutControlGroup2.Location = new System.Drawing.Point(0, 79);
            this.layoutControlGroup2.Name = "layoutControlGroup2";
            this.layoutControlGroup2.Padding = new DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3);
            this.layoutControlGroup2.Size = new System.Drawing.Size(854, 213);
            this.layoutControlGroup2.Text = "Dane pojazdu";
            // 
            // layoutControlGroup7
            // 
            this.layoutControlGroup7.AppearanceGroup.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.layoutControlGroup7.AppearanceGroup.Options.UseFont = true;
            this.layoutControlGroup7.CustomizationFormText = "Dane pojazdu";
            this.layoutControlGroup7.Items.AddRange(new DevExpress.XtraLayout.BaseLayoutItem[] {
            this.layoutControlItem6,
            this.layoutControlItem36,
            this.layoutControlItem39,
            this.layoutControlItem30,
            this.layoutControlItem37,
            this.layoutControlItem31,
            this.layoutControlItem32,
            this.layoutControlItem33,
            this.layoutControlItem28,
            this.layoutControlItem29,
            this.layoutControlItem43,
            this.layoutControlItem46});
            this.layoutControlGroup7.Location = new System.Drawing.Point(0, 0);
            this.layoutControlGroup7.Name = "layoutControlGroup7";
            this.layoutControlGroup7.Padding = new DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3);
            this.layoutControlGroup7.Size = new System.Drawing.Size(430, 159);
            this.layoutControlGroup7.Text = "Pojazd";
            // 
            // layoutControlItem6
            // 
            this.layoutControlItem6.Control = this.link_wybierz_pojazd;
            this.layoutControlItem6.CustomizationFormText = "layoutControlItem6";
            this.layoutControlItem6.Location = new System.Drawing.Point(300, 0);
            this.layoutControlItem6.MaxSize = new System.Drawing.Size(64, 24);
            this.layoutControlItem6.MinSize = new System.Drawing.Size(64, 24);
            this.layoutControlItem6.Name = "layoutControlItem6";
            this.layoutControlItem6.Size = new System.Drawing.Size(118, 24);
            this.layoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem6.Text = "layoutControlItem6";
            this.layoutControlItem6.TextSize = new System.Drawing.Size(0, 0);
            this.layoutControlItem6.TextToControlDistance = 0;
            this.layoutControlItem6.TextVisible = false;
            // 
            // layoutControlItem36
            // 
            this.layoutControlItem36.Control = this.pojazd_rok_produkcji;
            this.layoutControlItem36.CustomizationFormText = "Rok produkcji";
            this.layoutControlItem36.Location = new System.Drawing.Point(249, 48);
            this.layoutControlItem36.Name = "layoutControlItem36";
            this.layoutControlItem36.Size = new System.Drawing.Size(169, 24);
            this.layoutControlItem36.Text = "Rok produkcji";
            this.layoutControlItem36.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem36.TextSize = new System.Drawing.Size(64, 13);
            this.layoutControlItem36.TextToControlDistance = 5;
            // 
            // layoutControlItem39
            // 
            this.layoutControlItem39.Control = this.kompletny;
            this.layoutControlItem39.CustomizationFormText = "layoutControlItem39";
            this.layoutControlItem39.Location = new System.Drawing.Point(0, 96);
            this.layoutControlItem39.Name = "layoutControlItem39";
            this.layoutControlItem39.Size = new System.Drawing.Size(232, 32);
            this.layoutControlItem39.Text = "layoutControlItem39";
            this.layoutControlItem39.TextSize = new System.Drawing.Size(0, 0);
            this.layoutControlItem39.TextToControlDistance = 0;
            this.layoutControlItem39.TextVisible = false;
            // 
            // layoutControlItem30
            // 
            this.layoutControlItem30.Control = this.pojazd_typ;
            this.layoutControlItem30.CustomizationFormText = "Typ";
            this.layoutControlItem30.Location = new System.Drawing.Point(0, 24);
            this.layoutControlItem30.MaxSize = new System.Drawing.Size(133, 24);
            this.layoutControlItem30.MinSize = new System.Drawing.Size(133, 24);
            this.layoutControlItem30.Name = "layoutControlItem30";
            this.layoutControlItem30.Size = new System.Drawing.Size(133, 24);
            this.layoutControlItem30.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem30.Text = "Typ";
            this.layoutControlItem30.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem30.TextSize = new System.Drawing.Size(18, 13);
            this.layoutControlItem30.TextToControlDistance = 5;
            // 
            // layoutControlItem37
            // 
            this.layoutControlItem37.Control = this.pojazd_kategoria;
            this.layoutControlItem37.CustomizationFormText = "Kategoria pojazdu";
            this.layoutControlItem37.Location = new System.Drawing.Point(133, 24);
            this.layoutControlItem37.MaxSize = new System.Drawing.Size(231, 24);
            this.layoutControlItem37.MinSize = new System.Drawing.Size(231, 24);
            this.layoutControlItem37.Name = "layoutControlItem37";
            this.layoutControlItem37.Size = new System.Drawing.Size(231, 24);
            this.layoutControlItem37.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem37.Text = "Kategoria pojazdu";
            this.layoutControlItem37.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem37.TextSize = new System.Drawing.Size(87, 13);
            this.layoutControlItem37.TextToControlDistance = 5;
            // 
            // layoutControlItem31
            // 
            this.layoutControlItem31.Control = this.pojazd_masa_wlasna;
            this.layoutControlItem31.CustomizationFormText = "Masa własna [kg]";
            this.layoutControlItem31.Location = new System.Drawing.Point(0, 48);
            this.layoutControlItem31.Name = "layoutControlItem31";
            this.layoutControlItem31.Size = new System.Drawing.Size(249, 24);
            this.layoutControlItem31.Text = "Masa własna [kg]";
            this.layoutControlItem31.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem31.TextSize = new System.Drawing.Size(84, 13);
            this.layoutControlItem31.TextToControlDistance = 5;
            // 
            // layoutControlItem32
            // 
            this.layoutControlItem32.Control = this.pojazd_masa_biezaca;
            this.layoutControlItem32.CustomizationFormText = "Masa bieżąca[kg]";
            this.layoutControlItem32.Location = new System.Drawing.Point(0, 72);
            this.layoutControlItem32.Name = "layoutControlItem32";
            this.layoutControlItem32.Size = new System.Drawing.Size(249, 24);
            this.layoutControlItem32.Text = "Masa z wagi [kg]";
            this.layoutControlItem32.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem32.TextSize = new System.Drawing.Size(80, 13);
            this.layoutControlItem32.TextToControlDistance = 5;
            // 
            // layoutControlItem33
            // 
            this.layoutControlItem33.Control = this.pojazd_wartosc;
            this.layoutControlItem33.CustomizationFormText = "Wartość [zł]";
            this.layoutControlItem33.Location = new System.Drawing.Point(249, 72);
            this.layoutControlItem33.Name = "layoutControlItem33";
            this.layoutControlItem33.Size = new System.Drawing.Size(169, 24);
            this.layoutControlItem33.Text = "Wartość [zł]";
            this.layoutControlItem33.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem33.TextSize = new System.Drawing.Size(59, 13);
            this.layoutControlItem33.TextToControlDistance = 5;
            // 
            // layoutControlItem28
            // 
            this.layoutControlItem28.Control = this.pojazd_marka;
            this.layoutControlItem28.CustomizationFormText = "Marka";
            this.layoutControlItem28.Location = new System.Drawing.Point(0, 0);
            this.layoutControlItem28.MaxSize = new System.Drawing.Size(129, 24);
            this.layoutControlItem28.MinSize = new System.Drawing.Size(129, 24);
            this.layoutControlItem28.Name = "layoutControlItem28";
            this.layoutControlItem28.Size = new System.Drawing.Size(129, 24);
            this.layoutControlItem28.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem28.Text = "Marka";
            this.layoutControlItem28.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem28.TextSize = new System.Drawing.Size(29, 13);
            this.layoutControlItem28.TextToControlDistance = 5;
            // 
            // layoutControlItem29
            // 
            this.layoutControlItem29.Control = this.pojazd_model;
            this.layoutControlItem29.CustomizationFormText = "Model";
            this.layoutControlItem29.Location = new System.Drawing.Point(129, 0);
            this.layoutControlItem29.MaxSize = new System.Drawing.Size(171, 24);
            this.layoutControlItem29.MinSize = new System.Drawing.Size(171, 24);
            this.layoutControlItem29.Name = "layoutControlItem29";
            this.layoutControlItem29.Size = new System.Drawing.Size(171, 24);
            this.layoutControlItem29.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem29.Text = "Model";
            this.layoutControlItem29.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem29.TextSize = new System.Drawing.Size(28, 13);
            this.layoutControlItem29.TextToControlDistance = 5;
            // 
            // layoutControlItem43
            // 
            this.layoutControlItem43.Control = this.PodlegajacyUstawie;
            this.layoutControlItem43.CustomizationFormText = "layoutControlItem43";
            this.layoutControlItem43.Location = new System.Drawing.Point(232, 96);
            this.layoutControlItem43.Name = "layoutControlItem43";
            this.layoutControlItem43.Size = new System.Drawing.Size(186, 32);
            this.layoutControlItem43.Text = "layoutControlItem43";
            this.layoutControlItem43.TextSize = new System.Drawing.Size(0, 0);
            this.layoutControlItem43.TextToControlDistance = 0;
            this.layoutControlItem43.TextVisible = false;
            // 
            // layoutControlItem46
            // 
            this.layoutControlItem46.Control = this.Link_WybierzKategorie;
            this.layoutControlItem46.CustomizationFormText = "layoutControlItem46";
            this.layoutControlItem46.Location = new System.Drawing.Point(364, 24);
            this.layoutControlItem46.Name = "layoutControlItem46";
            this.layoutControlItem46.Size = new System.Drawing.Size(54, 24);
            this.layoutControlItem46.Text = "layoutControlItem46";
            this.layoutControlItem46.TextSize = new System.Drawing.Size(0, 0);
            this.layoutControlItem46.TextToControlDistance = 0;
            this.layoutControlItem46.TextVisible = false;
            // 
            // masa_info
            // 
            this.masa_info.AllowHotTrack = false;
            this.masa_info.AppearanceItemCaption.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.masa_info.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red;
            this.masa_info.AppearanceItemCaption.Options.UseFont = true;
            this.masa_info.AppearanceItemCaption.Options.UseForeColor = true;
            this.masa_info.AppearanceItemCaption.Options.UseTextOptions = true;
            this.masa_info.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.masa_info.AppearanceItemCaption.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center;
            this.masa_info.CustomizationFormText = "Masa bieżąca stanowi 99,99 % masy własnej pojazdu";
            this.masa_info.Location = new System.Drawing.Point(430, 159);
            this.masa_info.MaxSize = new System.Drawing.Size(0, 23);
            this.masa_info.MinSize = new System.Drawing.Size(10, 23);
            this.masa_info.Name = "masa_info";
            this.masa_info.Size = new System.Drawing.Size(412, 23);
            this.masa_info.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.masa_info.Text = "Masa z wagi stanowi 99,99 % masy własnej pojazdu";
            this.masa_info.TextSize = new System.Drawing.Size(199, 0);
            this.masa_info.TextVisible = true;
            // 
            // layoutControlGroup3
            // 
            this.layoutControlGroup3.CustomizationFormText = "Dane wymagane do unieważnienia dokumentów pojazdu";
            this.layoutControlGroup3.Items.AddRange(new DevExpress.XtraLayout.BaseLayoutItem[] {
            this.layoutControlItem7,
            this.layoutControlItem25,
            this.layoutControlItem24,
            this.layoutControlItem9,
            this.layoutControlItem38,
            this.NumerVIN_Etykieta});
            this.layoutControlGroup3.Location = new System.Drawing.Point(430, 0);
            this.layoutControlGroup3.Name = "layoutControlGroup3";
            this.layoutControlGroup3.Padding = new DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3);
            this.layoutControlGroup3.Size = new System.Drawing.Size(412, 159);
            this.layoutControlGroup3.Text = "Dane wymagane do unieważnienia dokumentów pojazdu";
            // 
            // layoutControlItem7
            // 
            this.layoutControlItem7.Control = this.numer_rejestracyjny;
            this.layoutControlItem7.CustomizationFormText = "Numer rejestracyjny pojazdu";
            this.layoutControlItem7.Location = new System.Drawing.Point(0, 0);
            this.layoutControlItem7.MaxSize = new System.Drawing.Size(245, 24);
            this.layoutControlItem7.MinSize = new System.Drawing.Size(245, 24);
            this.layoutControlItem7.Name = "layoutControlItem7";
            this.layoutControlItem7.Size = new System.Drawing.Size(245, 24);
            this.layoutControlItem7.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem7.Text = "Numer rejestracyjny pojazdu";
            this.layoutControlItem7.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem7.TextSize = new System.Drawing.Size(139, 13);
            this.layoutControlItem7.TextToControlDistance = 5;
            // 
            // layoutControlItem25
            // 
            this.layoutControlItem25.Control = this.liczba_tablic;
            this.layoutControlItem25.CustomizationFormText = "Liczba tablic";
            this.layoutControlItem25.Location = new System.Drawing.Point(245, 0);
            this.layoutControlItem25.MaxSize = new System.Drawing.Size(140, 24);
            this.layoutControlItem25.MinSize = new System.Drawing.Size(140, 24);
            this.layoutControlItem25.Name = "layoutControlItem25";
            this.layoutControlItem25.Size = new System.Drawing.Size(155, 24);
            this.layoutControlItem25.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem25.Text = "Liczba tablic";
            this.layoutControlItem25.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem25.TextSize = new System.Drawing.Size(57, 13);
            this.layoutControlItem25.TextToControlDistance = 5;
            // 
            // layoutControlItem24
            // 
            this.layoutControlItem24.Control = this.karta_pojazdu;
            this.layoutControlItem24.CustomizationFormText = "Karta pojazdu";
            this.layoutControlItem24.Location = new System.Drawing.Point(0, 24);
            this.layoutControlItem24.MaxSize = new System.Drawing.Size(245, 24);
            this.layoutControlItem24.MinSize = new System.Drawing.Size(245, 24);
            this.layoutControlItem24.Name = "layoutControlItem24";
            this.layoutControlItem24.Size = new System.Drawing.Size(245, 24);
            this.layoutControlItem24.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem24.Text = "Karta pojazdu";
            this.layoutControlItem24.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem24.TextSize = new System.Drawing.Size(67, 13);
            this.layoutControlItem24.TextToControlDistance = 5;
            // 
            // layoutControlItem9
            // 
            this.layoutControlItem9.Control = this.znak_panstwa;
            this.layoutControlItem9.CustomizationFormText = "Znak państwa, w którym pojazd został zarejestrowany";
            this.layoutControlItem9.Location = new System.Drawing.Point(245, 24);
            this.layoutControlItem9.MaxSize = new System.Drawing.Size(140, 24);
            this.layoutControlItem9.MinSize = new System.Drawing.Size(140, 24);
            this.layoutControlItem9.Name = "layoutControlItem9";
            this.layoutControlItem9.Size = new System.Drawing.Size(155, 24);
            this.layoutControlItem9.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem9.Text = "Znak państwa";
            this.layoutControlItem9.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem9.TextSize = new System.Drawing.Size(67, 13);
            this.layoutControlItem9.TextToControlDistance = 5;
            // 
            // layoutControlItem38
            // 
            this.layoutControlItem38.Control = this.dowod_rejestracyjny;
            this.layoutControlItem38.CustomizationFormText = "Dowód rejestracyjny";
            this.layoutControlItem38.Location = new System.Drawing.Point(0, 48);
            this.layoutControlItem38.MaxSize = new System.Drawing.Size(385, 40);
            this.layoutControlItem38.MinSize = new System.Drawing.Size(385, 40);
            this.layoutControlItem38.Name = "layoutControlItem38";
            this.layoutControlItem38.Size = new System.Drawing.Size(400, 40);
            this.layoutControlItem38.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem38.Text = "Dowód rejestracyjny (seria i numer)";
            this.layoutControlItem38.TextLocation = DevExpress.Utils.Locations.Top;
            this.layoutControlItem38.TextSize = new System.Drawing.Size(199, 13);
            // 
            // NumerVIN_Etykieta
            // 
            this.NumerVIN_Etykieta.Control = this.numer_vin;
            this.NumerVIN_Etykieta.CustomizationFormText = "Numer VIN albo numer nadwozia lub ramy";
            this.NumerVIN_Etykieta.Location = new System.Drawing.Point(0, 88);
            this.NumerVIN_Etykieta.MaxSize = new System.Drawing.Size(394, 40);
            this.NumerVIN_Etykieta.MinSize = new System.Drawing.Size(394, 40);
            this.NumerVIN_Etykieta.Name = "NumerVIN_Etykieta";
            this.NumerVIN_Etykieta.Size = new System.Drawing.Size(400, 40);
            this.NumerVIN_Etykieta.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.NumerVIN_Etykieta.Text = "Numer VIN albo numer nadwozia lub ramy";
            this.NumerVIN_Etykieta.TextLocation = DevExpress.Utils.Locations.Top;
            this.NumerVIN_Etykieta.TextSize = new System.Drawing.Size(199, 13);
            // 
            // emptySpaceItem10
            // 
            this.emptySpaceItem10.AllowHotTrack = false;
            this.emptySpaceItem10.CustomizationFormText = "emptySpaceItem10";
            this.emptySpaceItem10.Location = new System.Drawing.Point(163, 159);
            this.emptySpaceItem10.Name = "emptySpaceItem10";
            this.emptySpaceItem10.Size = new System.Drawing.Size(267, 23);
            this.emptySpaceItem10.Text = "emptySpaceItem10";
            this.emptySpaceItem10.TextSize = new System.Drawing.Size(0, 0);
            // 
            // Kontener_Link_DodatkoweDane
            // 
            this.Kontener_Link_DodatkoweDane.Control = this.Link_DodatkoweDane;
            this.Kontener_Link_DodatkoweDane.CustomizationFormText = "Dodatkowe dane pojazdu";
            this.Kontener_Link_DodatkoweDane.Location = new System.Drawing.Point(0, 159);
            this.Kontener_Link_DodatkoweDane.MaxSize = new System.Drawing.Size(163, 23);
            this.Kontener_Link_DodatkoweDane.MinSize = new System.Drawing.Size(163, 23);
            this.Kontener_Link_DodatkoweDane.Name = "Kontener_Link_DodatkoweDane";
            this.Kontener_Link_DodatkoweDane.Size = new System.Drawing.Size(163, 23);
            this.Kontener_Link_DodatkoweDane.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.Kontener_Link_DodatkoweDane.Text = "Dodatkowe dane pojazdu";
            this.Kontener_Link_DodatkoweDane.TextSize = new System.Drawing.Size(0, 0);
            this.Kontener_Link_DodatkoweDane.TextToControlDistance = 0;
            this.Kontener_Link_DodatkoweDane.TextVisible = false;
            this.Kontener_Link_DodatkoweDane.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never;
            // 
            // layoutControlItem40
            // 
            this.layoutControlItem40.Control = this.PrzyciskDrukujDokumenty;
            this.layoutControlItem40.CustomizationFormText = "layoutControlItem40";
            this.layoutControlItem40.Location = new System.Drawing.Point(0, 597);
            this.layoutControlItem40.MaxSize = new System.Drawing.Size(125, 30);
            this.layoutControlItem40.MinSize = new System.Drawing.Size(125, 30);
            this.layoutControlItem40.Name = "layoutControlItem40";
            this.layoutControlItem40.Padding = new DevExpress.XtraLayout.Utils.Padding(4, 4, 4, 4);
            this.layoutControlItem40.Size = new System.Drawing.Size(125, 30);
            this.layoutControlItem40.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem40.Text = "layoutControlItem40";
            this.layoutControlItem40.TextSize = new System.Drawing.Size(0, 0);
            this.layoutControlItem40.TextToControlDistance = 0;
            this.layoutControlItem40.TextVisible = false;
            // 
            // layoutControlItem27
            // 
            this.layoutControlItem27.Control = this.PrzyciskDrukuj;
            this.layoutControlItem27.CustomizationFormText = "layoutControlItem27";
            this.layoutControlItem27.Location = new System.Drawing.Point(125, 597);
            this.layoutControlItem27.MaxSize = new System.Drawing.Size(88, 30);
            this.layoutControlItem27.MinSize = new System.Drawing.Size(88, 30);
            this.layoutControlItem27.Name = "layoutControlItem27";
            this.layoutControlItem27.Padding = new DevExpress.XtraLayout.Utils.Padding(4, 4, 4, 4);
            this.layoutControlItem27.Size = new System.Drawing.Size(88, 30);
            this.layoutControlItem27.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem27.Text = "layoutControlItem27";
            this.layoutControlItem27.TextSize = new System.Drawing.Size(0, 0);
            this.layoutControlItem27.TextToControlDistance = 0;
            this.layoutControlItem27.TextVisible = false;
            // 
            // layoutControlItem44
            // 
            this.layoutControlItem44.Control = this.PrzyciskZapiszDrukuj;
            this.layoutControlItem44.CustomizationFormText = "layoutControlItem44";
            this.layoutControlItem44.Location = new System.Drawing.Point(630, 597);
            this.layoutControlItem44.MaxSize = new System.Drawing.Size(126, 30);
            this.layoutControlItem44.MinSize = new System.Drawing.Size(126, 30);
            this.layoutControlItem44.Name = "layoutControlItem44";
            this.layoutControlItem44.Padding = new DevExpress.XtraLayout.Utils.Padding(4, 4, 4, 4);
            this.layoutControlItem44.Size = new System.Drawing.Size(126, 30);
            this.layoutControlItem44.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem44.Text = "layoutControlItem44";
            this.layoutControlItem44.TextSize = new System.Drawing.Size(0, 0);
            this.layoutControlItem44.TextToControlDistance = 0;
            this.layoutControlItem44.TextVisible = false;
            // 
            // emptySpaceItem5
            // 
            this.emptySpaceItem5.AllowHotTrack = false;
            this.emptySpaceItem5.CustomizationFormText = "emptySpaceItem5";
            this.emptySpaceItem5.Location = new System.Drawing.Point(382, 55);
            this.emptySpaceItem5.Name = "emptySpaceItem5";
            this.emptySpaceItem5.Size = new System.Drawing.Size(472, 24);
            this.emptySpaceItem5.Text = "emptySpaceItem5";
            this.emptySpaceItem5.TextSize = new System.Drawing.Size(0, 0);
            // 
            // layoutControlItem45
            // 
            this.layoutControlItem45.Control = this.Wystawiajacy;
            this.layoutControlItem45.CustomizationFormText = "Wystawiający";
            this.layoutControlItem45.Location = new System.Drawing.Point(0, 55);
            this.layoutControlItem45.MaxSize = new System.Drawing.Size(382, 24);
            this.layoutControlItem45.MinSize = new System.Drawing.Size(382, 24);
            this.layoutControlItem45.Name = "layoutControlItem45";
            this.layoutControlItem45.Size = new System.Drawing.Size(382, 24);
            this.layoutControlItem45.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem45.Text = "Wystawiający";
            this.layoutControlItem45.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem45.TextSize = new System.Drawing.Size(67, 13);
            this.layoutControlItem45.TextToControlDistance = 5;
            // 
            // emptySpaceItem6
            // 
            this.emptySpaceItem6.AllowHotTrack = false;
            this.emptySpaceItem6.CustomizationFormText = "emptySpaceItem6";
            this.emptySpaceItem6.Location = new System.Drawing.Point(382, 292);
            this.emptySpaceItem6.Name = "emptySpaceItem6";
            this.emptySpaceItem6.Size = new System.Drawing.Size(69, 171);
            this.emptySpaceItem6.Text = "emptySpaceItem6";
            this.emptySpaceItem6.TextSize = new System.Drawing.Size(0, 0);
            // 
            // layoutControlGroup8
            // 
            this.layoutControlGroup8.AppearanceGroup.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.layoutControlGroup8.AppearanceGroup.Options.UseFont = true;
            this.layoutControlGroup8.CustomizationFormText = "Ewidencja odpadów";
            this.layoutControlGroup8.Items.AddRange(new DevExpress.XtraLayout.BaseLayoutItem[] {
            this.layoutControlItem34,
            this.KodOdpadu_Info,
            this.emptySpaceItem4,
            this.layoutControlItem49,
            this.emptySpaceItem11});
            this.layoutControlGroup8.Location = new System.Drawing.Point(0, 463);
            this.layoutControlGroup8.Name = "layoutControlGroup8";
            this.layoutControlGroup8.Padding = new DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3);
            this.layoutControlGroup8.Size = new System.Drawing.Size(335, 134);
            this.layoutControlGroup8.Text = "Ewidencja odpadów";
            // 
            // layoutControlItem34
            // 
            this.layoutControlItem34.Control = this.Kontener_kod_odpadu;
            this.layoutControlItem34.CustomizationFormText = "Kod odpadu";
            this.layoutControlItem34.Location = new System.Drawing.Point(0, 0);
            this.layoutControlItem34.MaxSize = new System.Drawing.Size(170, 26);
            this.layoutControlItem34.MinSize = new System.Drawing.Size(170, 26);
            this.layoutControlItem34.Name = "layoutControlItem34";
            this.layoutControlItem34.Padding = new DevExpress.XtraLayout.Utils.Padding(4, 4, 4, 4);
            this.layoutControlItem34.Size = new System.Drawing.Size(170, 26);
            this.layoutControlItem34.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem34.Text = "Kod odpadu";
            this.layoutControlItem34.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem34.TextSize = new System.Drawing.Size(57, 13);
            this.layoutControlItem34.TextToControlDistance = 5;
            // 
            // KodOdpadu_Info
            // 
            this.KodOdpadu_Info.AllowHotTrack = false;
            this.KodOdpadu_Info.AllowHtmlStringInCaption = true;
            this.KodOdpadu_Info.AppearanceItemCaption.Options.UseTextOptions = true;
            this.KodOdpadu_Info.AppearanceItemCaption.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.KodOdpadu_Info.CustomizationFormText = "emptySpaceItem13";
            this.KodOdpadu_Info.Location = new System.Drawing.Point(0, 26);
            this.KodOdpadu_Info.Name = "KodOdpadu_Info";
            this.KodOdpadu_Info.Size = new System.Drawing.Size(323, 51);
            this.KodOdpadu_Info.Text = "<brak>";
            this.KodOdpadu_Info.TextSize = new System.Drawing.Size(199, 0);
            this.KodOdpadu_Info.TextVisible = true;
            // 
            // emptySpaceItem4
            // 
            this.emptySpaceItem4.AllowHotTrack = false;
            this.emptySpaceItem4.CustomizationFormText = "emptySpaceItem4";
            this.emptySpaceItem4.Location = new System.Drawing.Point(0, 77);
            this.emptySpaceItem4.Name = "emptySpaceItem4";
            this.emptySpaceItem4.Size = new System.Drawing.Size(236, 26);
            this.emptySpaceItem4.Text = "emptySpaceItem4";
            this.emptySpaceItem4.TextSize = new System.Drawing.Size(0, 0);
            // 
            // layoutControlItem49
            // 
            this.layoutControlItem49.Control = this.Link_WstawKomentarz;
            this.layoutControlItem49.CustomizationFormText = "layoutControlItem49";
            this.layoutControlItem49.Location = new System.Drawing.Point(236, 77);
            this.layoutControlItem49.MaxSize = new System.Drawing.Size(87, 26);
            this.layoutControlItem49.MinSize = new System.Drawing.Size(87, 26);
            this.layoutControlItem49.Name = "layoutControlItem49";
            this.layoutControlItem49.Padding = new DevExpress.XtraLayout.Utils.Padding(4, 4, 4, 4);
            this.layoutControlItem49.Size = new System.Drawing.Size(87, 26);
            this.layoutControlItem49.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            this.layoutControlItem49.Text = "layoutControlItem49";
            this.layoutControlItem49.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem49.TextSize = new System.Drawing.Size(0, 0);
            this.layoutControlItem49.TextToControlDistance = 0;
            this.layoutControlItem49.TextVisible = false;
            // 
            // emptySpaceItem11
            // 
            this.emptySpaceItem11.AllowHotTrack = false;
            this.emptySpaceItem11.CustomizationFormText = "emptySpaceItem11";
            this.emptySpaceItem11.Location = new System.Drawing.Point(170, 0);
            this.emptySpaceItem11.Name = "emptySpaceItem11";
            this.emptySpaceItem11.Size = new System.Drawing.Size(153, 26);
            this.emptySpaceItem11.Text = "emptySpaceItem11";
            this.emptySpaceItem11.TextSize = new System.Drawing.Size(0, 0);
            // 
            // tabbedControlGroup1
            // 
            this.tabbedControlGroup1.CustomizationFormText = "tabbedControlGroup1";
            this.tabbedControlGroup1.Location = new System.Drawing.Point(335, 463);
            this.tabbedControlGroup1.Name = "tabbedControlGroup1";
            this.tabbedControlGroup1.Padding = new DevExpress.XtraLayout.Utils.Padding(4, 4, 4, 4);
            this.tabbedControlGroup1.SelectedTabPage = this.layoutControlGroup4;
            this.tabbedControlGroup1.SelectedTabPageIndex = 0;
            this.tabbedControlGroup1.Size = new System.Drawing.Size(519, 134);
            this.tabbedControlGroup1.TabPages.AddRange(new DevExpress.XtraLayout.BaseLayoutItem[] {
            this.layoutControlGroup4,
            this.layoutControlGroup10});
            this.tabbedControlGroup1.Text = "tabbedControlGroup1";
            // 
            // layoutControlGroup4
            // 
            this.layoutControlGroup4.CustomizationFormText = "Uwagi (dodatkowe informacje na temat pojazdu)";
            this.layoutControlGroup4.Items.AddRange(new DevExpress.XtraLayout.BaseLayoutItem[] {
            this.layoutControlItem26});
            this.layoutControlGroup4.Location = new System.Drawing.Point(0, 0);
            this.layoutControlGroup4.Name = "layoutControlGroup4";
            this.layoutControlGroup4.Padding = new DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3);
            this.layoutControlGroup4.Size = new System.Drawing.Size(505, 98);
            this.layoutControlGroup4.Text = "Uwagi (dodatkowe informacje na temat pojazdu)";
            // 
            // layoutControlItem26
            // 
            this.layoutControlItem26.AppearanceItemCaption.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.layoutControlItem26.AppearanceItemCaption.Options.UseFont = true;
            this.layoutControlItem26.Control = this.uwagi;
            this.layoutControlItem26.CustomizationFormText = "Uwagi";
            this.layoutControlItem26.Location = new System.Drawing.Point(0, 0);
            this.layoutControlItem26.Name = "layoutControlItem26";
            this.layoutControlItem26.Size = new System.Drawing.Size(505, 98);
            this.layoutControlItem26.Text = "Uwagi (dodatkowe informacje na temat pojazdu)";
            this.layoutControlItem26.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize;
            this.layoutControlItem26.TextLocation = DevExpress.Utils.Locations.Top;
            this.layoutControlItem26.TextSize = new System.Drawing.Size(0, 0);
            this.layoutControlItem26.TextToControlDistance = 0;
            this.layoutControlItem26.TextVisible = false;
            // 
            // layoutControlGroup10
            // 
            this.layoutControlGroup10.CustomizationFormText = "Notatka (niedrukowana)";
            this.layoutControlGroup10.Items.AddRange(new DevExpress.XtraLayout.BaseLayoutItem[] {
            this.layoutControlItem48});
            this.layoutControlGroup10.Location = new System.Drawing.Point(0, 0);
            this.layoutControlGroup10.Name = "layoutControlGroup10";
            this.layoutControlGroup10.Size = new System.Drawing.Size(505, 98);
            this.layoutControlGroup10.Text = "Notatka (niedrukowana)";
            // 
            // layoutControlItem48
            // 
            this.layoutControlItem48.Control = this.Notatka;
            this.layoutControlItem48.CustomizationFormText = "layoutControlItem48";
            this.layoutControlItem48.Location = new System.Drawing.Point(0, 0);
            this.layoutControlItem48.Name = "layoutControlItem48";
            this.layoutControlItem48.Size = new System.Drawing.Size(505, 98);
            this.layoutControlItem48.Text = "layoutControlItem48";
            this.layoutControlItem48.TextSize = new System.Drawing.Size(0, 0);
            this.layoutControlItem48.TextToControlDistance = 0;
            this.layoutControlItem48.TextVisible = false;
            // 
            // PrzyjeciePojazdu_Okno
            // 
            this.AcceptButton = this.PrzyciskOK;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.CancelButton = this.PrzyciskAnuluj;
            this.ClientSize = new System.Drawing.Size(862, 635);
            this.Controls.Add(this.layoutControl1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Name = "PrzyjeciePojazdu_Okno";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Zaświadczenie o przyjęciu / demontażu pojazdu";
            this.Shown += new System.EventHandler(this.PrzyjeciePojazdu_Okno_Shown);
            ((System.ComponentModel.ISupportInitialize)(this.layoutControl1)).EndInit();
            this.layoutControl1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.UpowaznionyPesel.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.UpowaznionyDowod.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.Link_WstawKomentarz.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.Link_DodatkoweDane.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.Wlasciciel_Typ.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.upowazniony_szukaj.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.wlasciciel_szukaj.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.Wlasciciel_DowodOsobisty.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.Notatka.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.Pesel.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.Link_WybierzKategorie.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.Wystawiajacy.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PodlegajacyUstawie.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.upowazniony_obywatelstwo.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.wlasciciel_obywatelstwo.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.kompletny.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dowod_rejestracyjny.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pojazd_kategoria.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pojazd_rok_produkcji.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.Kontener_kod_odpadu.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pojazd_wartosc.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pojazd_masa_biezaca.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pojazd_masa_wlasna.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pojazd_typ.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pojazd_model.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pojazd_marka.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.link_wybierz_pojazd.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.liczba_tablic.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.karta_pojazdu.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.upowazniony_miasto.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.upowazniony_kod_pocztowy.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.uwagi.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.upowazniony_lokal.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.upowazniony_ulica.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.upowazniony_nazwa.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.wlasciciel_nazwa.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.wlasciciel_miasto.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.wlasciciel_kod_pocztowy.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.wlasciciel_lokal.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.wlasciciel_ulica.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.znak_panstwa.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.numer_vin.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.numer_rejestracyjny.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.DataWystawienia.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.DataWystawienia.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.link_seria_dokumentow.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.Numer.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.emptySpaceItem2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.emptySpaceItem3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup5)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem14)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem15)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem16)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem17)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem18)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem41)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem47)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem8)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.emptySpaceItem8)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem10)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem12)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem13)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup6)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem19)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem20)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem21)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem22)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem23)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem42)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.emptySpaceItem7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem11)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem50)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem51)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup9)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.emptySpaceItem1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.kontener_link_seria_dokumentow)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem4)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem6)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem36)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem39)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem30)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem37)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem31)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem32)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem33)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem28)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem29)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem43)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem46)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.masa_info)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem7)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem25)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem24)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem9)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem38)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.NumerVIN_Etykieta)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.emptySpaceItem10)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.Kontener_Link_DodatkoweDane)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem40)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem27)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem44)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.emptySpaceItem5)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem45)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.emptySpaceItem6)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup8)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem34)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.KodOdpadu_Info)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.emptySpaceItem4)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem49)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.emptySpaceItem11)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabbedControlGroup1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup4)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem26)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlGroup10)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.layoutControlItem48)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion
    }
}
