namespace Zaswiadczenia
{
    partial class PrzyjeciePojazdu_Lista_Okno {
        private System.ComponentModel.IContainer components;

        private DevExpress.XtraGrid.GridControl Lista;
        private DevExpress.XtraGrid.Views.BandedGrid.BandedGridView WidokListy;
        private DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn ListaPP_KolumnaNumer;
        private DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn ListaPP_KolumnaDataPrzyjecia;
        private DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn ListaPP_KodOdpadu;
        private DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn ListaPP_KolumnaMarka;
        private DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn ListaPP_KolumnaModel;
        private DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn ListaPP_WlascicielNazwa;
        private DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn ListaPP_KolumnaNumerRejestracyjny;
        private DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn ListaPP_KolumnaNumerVIN;
        private DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn ListaPP_KolumnaKompletny;
        private DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn ListaPP_KolumnaPodlegajacyUstawie;
        private DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn ListaPP_KolumnaRokProdukcji;
        private DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn ListaPP_RodzajPaliwa;
        private DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn ListaPP_KolumnaMasaWlasna;
        private DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn ListaPP_KolumnaMasaPojazdu;
        private DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn ListaPP_RodzajMasy;
        private DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn ListaPP_Wartosc;
        private DevExpress.Xpo.XPCollection Dane;
        private DevExpress.XtraGrid.Views.BandedGrid.GridBand GrupaDokument;
        private DevExpress.XtraGrid.Views.BandedGrid.GridBand gridBand2;
        private DevExpress.XtraGrid.Views.BandedGrid.GridBand gridBand1;
        private DevExpress.XtraGrid.Views.BandedGrid.GridBand gridBand3;
        private DevExpress.XtraBars.BarManager PaskiNarzedzi;
        private DevExpress.XtraBars.Bar bar1;
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        private DevExpress.XtraBars.BarButtonItem Przycisk_Odswiez;
        private DevExpress.XtraBars.BarButtonItem Przycisk_Dodaj;
        private DevExpress.XtraBars.BarButtonItem Przycisk_Modyfikuj;
        private DevExpress.XtraBars.BarButtonItem Przycisk_Usun;
        private DevExpress.XtraBars.BarButtonItem Przycisk_EksportEkoluk;
        private DevExpress.XtraBars.BarButtonItem PrzyciskDrukuj;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing) {
            if (disposing && (components != null)) {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.Lista = new DevExpress.XtraGrid.GridControl();
            this.Dane = new DevExpress.Xpo.XPCollection(this.components);
            this.WidokListy = new DevExpress.XtraGrid.Views.BandedGrid.BandedGridView();
            this.GrupaDokument = new DevExpress.XtraGrid.Views.BandedGrid.GridBand();
            this.ListaPP_KolumnaNumer = new DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn();
            this.ListaPP_KolumnaDataPrzyjecia = new DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn();
            this.ListaPP_KodOdpadu = new DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn();
            this.ListaPP_WlascicielNazwa = new DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn();
            this.ListaPP_KolumnaKompletny = new DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn();
            this.ListaPP_KolumnaPodlegajacyUstawie = new DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn();
            this.gridBand2 = new DevExpress.XtraGrid.Views.BandedGrid.GridBand();
            this.ListaPP_KolumnaModel = new DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn();
            this.ListaPP_KolumnaMarka = new DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn();
            this.ListaPP_KolumnaNumerRejestracyjny = new DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn();
            this.ListaPP_KolumnaNumerVIN = new DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn();
            this.ListaPP_RodzajPaliwa = new DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn();
            this.ListaPP_KolumnaRokProdukcji = new DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn();
            this.gridBand1 = new DevExpress.XtraGrid.Views.BandedGrid.GridBand();
            this.ListaPP_KolumnaMasaPojazdu = new DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn();
            this.ListaPP_KolumnaMasaWlasna = new DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn();
            this.ListaPP_RodzajMasy = new DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn();
            this.gridBand3 = new DevExpress.XtraGrid.Views.BandedGrid.GridBand();
            this.ListaPP_Wartosc = new DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn();
            this.PaskiNarzedzi = new DevExpress.XtraBars.BarManager(this.components);
            this.bar1 = new DevExpress.XtraBars.Bar();
            this.Przycisk_Odswiez = new DevExpress.XtraBars.BarButtonItem();
            this.Przycisk_Dodaj = new DevExpress.XtraBars.BarButtonItem();
            this.Przycisk_Modyfikuj = new DevExpress.XtraBars.BarButtonItem();
            this.Przycisk_Usun = new DevExpress.XtraBars.BarButtonItem();
            this.Przycisk_EksportEkoluk = new DevExpress.XtraBars.BarButtonItem();
            this.PrzyciskDrukuj = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            ((System.ComponentModel.ISupportInitialize)(this.Lista)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.Dane)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.WidokListy)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PaskiNarzedzi)).BeginInit();
            this.SuspendLayout();
            // 
            // Lista
            // 
            this.Lista.DataSource = this.Dane;
            this.Lista.Dock = System.Windows.Forms.DockStyle.Fill;
            this.Lista.Location = new System.Drawing.Point(0, 47);
            this.Lista.MainView = this.WidokListy;
            this.Lista.Name = "Lista";
            this.Lista.Size = new System.Drawing.Size(996, 472);
            this.Lista.TabIndex = 6;
            this.Lista.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.WidokListy});
            // 
            // Dane
            // 
            this.Dane.BindingBehavior = DevExpress.Xpo.CollectionBindingBehavior.AllowNone;
            this.Dane.ObjectType = typeof(Zaswiadczenia.PrzyjeciePojazdu);
            // 
            // WidokListy
            // 
            this.WidokListy.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.WidokListy.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.WidokListy.Bands.AddRange(new DevExpress.XtraGrid.Views.BandedGrid.GridBand[] {
            this.GrupaDokument,
            this.gridBand2,
            this.gridBand1,
            this.gridBand3});
            this.WidokListy.ColumnPanelRowHeight = 40;
            this.WidokListy.Columns.AddRange(new DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn[] {
            this.ListaPP_KolumnaNumer,
            this.ListaPP_KodOdpadu,
            this.ListaPP_WlascicielNazwa,
            this.ListaPP_KolumnaDataPrzyjecia,
            this.ListaPP_KolumnaMarka,
            this.ListaPP_KolumnaModel,
            this.ListaPP_RodzajPaliwa,
            this.ListaPP_KolumnaKompletny,
            this.ListaPP_KolumnaMasaPojazdu,
            this.ListaPP_KolumnaMasaWlasna,
            this.ListaPP_RodzajMasy,
            this.ListaPP_KolumnaNumerRejestracyjny,
            this.ListaPP_KolumnaNumerVIN,
            this.ListaPP_KolumnaPodlegajacyUstawie,
            this.ListaPP_KolumnaRokProdukcji,
            this.ListaPP_Wartosc});
            this.WidokListy.CustomizationFormBounds = new System.Drawing.Rectangle(1064, 462, 223, 214);
            this.WidokListy.GridControl = this.Lista;
            this.WidokListy.Name = "WidokListy";
            this.WidokListy.OptionsBehavior.Editable = false;
            this.WidokListy.OptionsSelection.MultiSelect = true;
            this.WidokListy.OptionsView.ColumnAutoWidth = false;
            this.WidokListy.OptionsView.ShowAutoFilterRow = true;
            this.WidokListy.OptionsView.ShowFooter = true;
            this.WidokListy.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.ListaPP_KolumnaNumer, DevExpress.Data.ColumnSortOrder.Descending)});
            this.WidokListy.CustomColumnSort += new DevExpress.XtraGrid.Views.Base.CustomColumnSortEventHandler(this.WidokListy_CustomColumnSort);
            this.WidokListy.DoubleClick += new System.EventHandler(this.WidokListy_DoubleClick);
            // 
            // GrupaDokument
            // 
            this.GrupaDokument.AppearanceHeader.Options.UseTextOptions = true;
            this.GrupaDokument.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.GrupaDokument.Caption = "Dokument";
            this.GrupaDokument.Columns.Add(this.ListaPP_KolumnaNumer);
            this.GrupaDokument.Columns.Add(this.ListaPP_KolumnaDataPrzyjecia);
            this.GrupaDokument.Columns.Add(this.ListaPP_KodOdpadu);
            this.GrupaDokument.Columns.Add(this.ListaPP_WlascicielNazwa);
            this.GrupaDokument.Columns.Add(this.ListaPP_KolumnaKompletny);
            this.GrupaDokument.Columns.Add(this.ListaPP_KolumnaPodlegajacyUstawie);
            this.GrupaDokument.Name = "GrupaDokument";
            this.GrupaDokument.VisibleIndex = 0;
            this.GrupaDokument.Width = 567;
            // 
            // ListaPP_KolumnaNumer
            // 
            this.ListaPP_KolumnaNumer.Caption = "Numer";
            this.ListaPP_KolumnaNumer.FieldName = "Numer";
            this.ListaPP_KolumnaNumer.Name = "ListaPP_KolumnaNumer";
            this.ListaPP_KolumnaNumer.SortMode = DevExpress.XtraGrid.ColumnSortMode.Custom;
            this.ListaPP_KolumnaNumer.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Numer", "Liczba dokumentów: {0:n0}")});
            this.ListaPP_KolumnaNumer.Visible = true;
            this.ListaPP_KolumnaNumer.Width = 154;
            // 
            // ListaPP_KolumnaDataPrzyjecia
            // 
            this.ListaPP_KolumnaDataPrzyjecia.Caption = "Data przyjęcia";
            this.ListaPP_KolumnaDataPrzyjecia.FieldName = "DataWystawienia";
            this.ListaPP_KolumnaDataPrzyjecia.Name = "ListaPP_KolumnaDataPrzyjecia";
            this.ListaPP_KolumnaDataPrzyjecia.Visible = true;
            this.ListaPP_KolumnaDataPrzyjecia.Width = 82;
            // 
            // ListaPP_KodOdpadu
            // 
            this.ListaPP_KodOdpadu.Caption = "Kod odpadu";
            this.ListaPP_KodOdpadu.FieldName = "KodOdpadu";
            this.ListaPP_KodOdpadu.Name = "ListaPP_KodOdpadu";
            this.ListaPP_KodOdpadu.Visible = true;
            this.ListaPP_KodOdpadu.Width = 82;
            // 
            // ListaPP_WlascicielNazwa
            // 
            this.ListaPP_WlascicielNazwa.Caption = "Właściciel";
            this.ListaPP_WlascicielNazwa.FieldName = "WlascicielNazwa";
            this.ListaPP_WlascicielNazwa.Name = "ListaPP_WlascicielNazwa";
            this.ListaPP_WlascicielNazwa.Visible = true;
            this.ListaPP_WlascicielNazwa.Width = 82;
            // 
            // ListaPP_KolumnaKompletny
            // 
            this.ListaPP_KolumnaKompletny.Caption = "Kompletny";
            this.ListaPP_KolumnaKompletny.FieldName = "KompletnyOpis";
            this.ListaPP_KolumnaKompletny.Name = "ListaPP_KolumnaKompletny";
            this.ListaPP_KolumnaKompletny.Visible = true;
            this.ListaPP_KolumnaKompletny.Width = 82;
            // 
            // ListaPP_KolumnaPodlegajacyUstawie
            // 
            this.ListaPP_KolumnaPodlegajacyUstawie.Caption = "Podlegający ustawie";
            this.ListaPP_KolumnaPodlegajacyUstawie.FieldName = "PodlegajacyUstawieOpis";
            this.ListaPP_KolumnaPodlegajacyUstawie.Name = "ListaPP_KolumnaPodlegajacyUstawie";
            this.ListaPP_KolumnaPodlegajacyUstawie.Visible = true;
            this.ListaPP_KolumnaPodlegajacyUstawie.Width = 85;
            // 
            // gridBand2
            // 
            this.gridBand2.AppearanceHeader.Options.UseTextOptions = true;
            this.gridBand2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gridBand2.Caption = "Dane pojazdu";
            this.gridBand2.Columns.Add(this.ListaPP_KolumnaModel);
            this.gridBand2.Columns.Add(this.ListaPP_KolumnaMarka);
            this.gridBand2.Columns.Add(this.ListaPP_KolumnaNumerRejestracyjny);
            this.gridBand2.Columns.Add(this.ListaPP_KolumnaNumerVIN);
            this.gridBand2.Columns.Add(this.ListaPP_RodzajPaliwa);
            this.gridBand2.Columns.Add(this.ListaPP_KolumnaRokProdukcji);
            this.gridBand2.Name = "gridBand2";
            this.gridBand2.VisibleIndex = 1;
            this.gridBand2.Width = 543;
            // 
            // ListaPP_KolumnaModel
            // 
            this.ListaPP_KolumnaModel.Caption = "Model";
            this.ListaPP_KolumnaModel.FieldName = "Model";
            this.ListaPP_KolumnaModel.Name = "ListaPP_KolumnaModel";
            this.ListaPP_KolumnaModel.Visible = true;
            // 
            // ListaPP_KolumnaMarka
            // 
            this.ListaPP_KolumnaMarka.Caption = "Marka";
            this.ListaPP_KolumnaMarka.FieldName = "Marka";
            this.ListaPP_KolumnaMarka.Name = "ListaPP_KolumnaMarka";
            this.ListaPP_KolumnaMarka.Visible = true;
            // 
            // ListaPP_KolumnaNumerRejestracyjny
            // 
            this.ListaPP_KolumnaNumerRejestracyjny.Caption = "Numer rejestracyjny";
            this.ListaPP_KolumnaNumerRejestracyjny.FieldName = "NumerRejestracyjny";
            this.ListaPP_KolumnaNumerRejestracyjny.Name = "ListaPP_KolumnaNumerRejestracyjny";
            this.ListaPP_KolumnaNumerRejestracyjny.Visible = true;
            // 
            // ListaPP_KolumnaNumerVIN
            // 
            this.ListaPP_KolumnaNumerVIN.Caption = "Numer VIN";
            this.ListaPP_KolumnaNumerVIN.FieldName = "NumerVIN";
            this.ListaPP_KolumnaNumerVIN.Name = "ListaPP_KolumnaNumerVIN";
            this.ListaPP_KolumnaNumerVIN.Visible = true;
            // 
            // ListaPP_RodzajPaliwa
            // 
            this.ListaPP_RodzajPaliwa.Caption = "Rodzaj paliwa";
            this.ListaPP_RodzajPaliwa.FieldName = "RodzajPaliwa";
            this.ListaPP_RodzajPaliwa.Name = "ListaPP_RodzajPaliwa";
            this.ListaPP_RodzajPaliwa.Visible = true;
            this.ListaPP_RodzajPaliwa.Width = 168;
            // 
            // ListaPP_KolumnaRokProdukcji
            // 
            this.ListaPP_KolumnaRokProdukcji.Caption = "Rok produkcji";
            this.ListaPP_KolumnaRokProdukcji.FieldName = "RokProdukcji";
            this.ListaPP_KolumnaRokProdukcji.Name = "ListaPP_KolumnaRokProdukcji";
            this.ListaPP_KolumnaRokProdukcji.Visible = true;
            // 
            // gridBand1
            // 
            this.gridBand1.AppearanceHeader.Options.UseTextOptions = true;
            this.gridBand1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gridBand1.Caption = "Masa [kg]";
            this.gridBand1.Columns.Add(this.ListaPP_KolumnaMasaPojazdu);
            this.gridBand1.Columns.Add(this.ListaPP_KolumnaMasaWlasna);
            this.gridBand1.Columns.Add(this.ListaPP_RodzajMasy);
            this.gridBand1.Name = "gridBand1";
            this.gridBand1.VisibleIndex = 2;
            this.gridBand1.Width = 295;
            // 
            // ListaPP_KolumnaMasaPojazdu
            // 
            this.ListaPP_KolumnaMasaPojazdu.Caption = "Z wagi";
            this.ListaPP_KolumnaMasaPojazdu.FieldName = "MasaPojazdu";
            this.ListaPP_KolumnaMasaPojazdu.Name = "ListaPP_KolumnaMasaPojazdu";
            this.ListaPP_KolumnaMasaPojazdu.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)});
            this.ListaPP_KolumnaMasaPojazdu.Visible = true;
            this.ListaPP_KolumnaMasaPojazdu.Width = 135;
            // 
            // ListaPP_KolumnaMasaWlasna
            // 
            this.ListaPP_KolumnaMasaWlasna.Caption = "Własna";
            this.ListaPP_KolumnaMasaWlasna.FieldName = "MasaWlasna";
            this.ListaPP_KolumnaMasaWlasna.Name = "ListaPP_KolumnaMasaWlasna";
            this.ListaPP_KolumnaMasaWlasna.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)});
            this.ListaPP_KolumnaMasaWlasna.Visible = true;
            this.ListaPP_KolumnaMasaWlasna.Width = 85;
            // 
            // ListaPP_RodzajMasy
            // 
            this.ListaPP_RodzajMasy.Caption = "Rodzaj masy";
            this.ListaPP_RodzajMasy.FieldName = "RodzajMasy";
            this.ListaPP_RodzajMasy.Name = "ListaPP_RodzajMasy";
            this.ListaPP_RodzajMasy.Visible = true;
            // 
            // gridBand3
            // 
            this.gridBand3.Caption = "Wartości";
            this.gridBand3.Columns.Add(this.ListaPP_Wartosc);
            this.gridBand3.Name = "gridBand3";
            this.gridBand3.VisibleIndex = 3;
            this.gridBand3.Width = 164;
            // 
            // ListaPP_Wartosc
            // 
            this.ListaPP_Wartosc.Caption = "Wartość [zł]";
            this.ListaPP_Wartosc.FieldName = "WartoscNetto";
            this.ListaPP_Wartosc.Name = "ListaPP_Wartosc";
            this.ListaPP_Wartosc.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "WartoscNetto", "{0:n2}")});
            this.ListaPP_Wartosc.Visible = true;
            this.ListaPP_Wartosc.Width = 164;
            // 
            // PaskiNarzedzi
            // 
            this.PaskiNarzedzi.AllowCustomization = false;
            this.PaskiNarzedzi.AllowQuickCustomization = false;
            this.PaskiNarzedzi.AutoSaveInRegistry = true;
            this.PaskiNarzedzi.Bars.AddRange(new DevExpress.XtraBars.Bar[] {
            this.bar1});
            this.PaskiNarzedzi.DockControls.Add(this.barDockControlTop);
            this.PaskiNarzedzi.DockControls.Add(this.barDockControlBottom);
            this.PaskiNarzedzi.DockControls.Add(this.barDockControlLeft);
            this.PaskiNarzedzi.DockControls.Add(this.barDockControlRight);
            this.PaskiNarzedzi.Form = this;
            this.PaskiNarzedzi.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.Przycisk_Odswiez,
            this.Przycisk_Dodaj,
            this.Przycisk_Modyfikuj,
            this.Przycisk_Usun,
            this.Przycisk_EksportEkoluk,
            this.PrzyciskDrukuj});
            this.PaskiNarzedzi.MaxItemId = 6;
            // 
            // bar1
            // 
            this.bar1.BarName = "Tools";
            this.bar1.DockCol = 0;
            this.bar1.DockRow = 0;
            this.bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.bar1.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, this.Przycisk_Odswiez, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, this.Przycisk_Dodaj, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, this.Przycisk_Modyfikuj, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, this.Przycisk_Usun, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            new DevExpress.XtraBars.LinkPersistInfo(this.Przycisk_EksportEkoluk, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.PrzyciskDrukuj, true)});
            this.bar1.Text = "Tools";
            // 
            // Przycisk_Odswiez
            // 
            this.Przycisk_Odswiez.Caption = "Odśwież";
            this.Przycisk_Odswiez.Glyph = global::Zaswiadczenia.Properties.Resources.go_arrow_round_32;
            this.Przycisk_Odswiez.Id = 0;
            this.Przycisk_Odswiez.LargeGlyph = global::Zaswiadczenia.Properties.Resources.go_arrow_round_32;
            this.Przycisk_Odswiez.Name = "Przycisk_Odswiez";
            this.Przycisk_Odswiez.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.Przycisk_Odswiez_ItemClick);
            // 
            // Przycisk_Dodaj
            // 
            this.Przycisk_Dodaj.Caption = "Wystaw zaświadczenie";
            this.Przycisk_Dodaj.Glyph = global::Zaswiadczenia.Properties.Resources.contact_b_add_32;
            this.Przycisk_Dodaj.Id = 1;
            this.Przycisk_Dodaj.Name = "Przycisk_Dodaj";
            this.Przycisk_Dodaj.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.Przycisk_Dodaj_ItemClick);
            // 
            // Przycisk_Modyfikuj
            // 
            this.Przycisk_Modyfikuj.Caption = "Otwórz zaświadczenie";
            this.Przycisk_Modyfikuj.Glyph = global::Zaswiadczenia.Properties.Resources.contact_b_edit_32;
            this.Przycisk_Modyfikuj.Id = 2;
            this.Przycisk_Modyfikuj.Name = "Przycisk_Modyfikuj";
            this.Przycisk_Modyfikuj.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.Przycisk_Modyfikuj_ItemClick);
            // 
            // Przycisk_Usun
            // 
            this.Przycisk_Usun.Caption = "Usuń zaświadczenie";
            this.Przycisk_Usun.Glyph = global::Zaswiadczenia.Properties.Resources.contact_b_delete_32;
            this.Przycisk_Usun.Id = 3;
            this.Przycisk_Usun.Name = "Przycisk_Usun";
            this.Przycisk_Usun.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.Przycisk_Usun_ItemClick);
            // 
            // Przycisk_EksportEkoluk
            // 
            this.Przycisk_EksportEkoluk.Caption = "Eksportuj uproszczoną listę";
            this.Przycisk_EksportEkoluk.Id = 4;
            this.Przycisk_EksportEkoluk.Name = "Przycisk_EksportEkoluk";
            this.Przycisk_EksportEkoluk.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.Przycisk_EksportEkoluk_ItemClick);
            // 
            // PrzyciskDrukuj
            // 
            this.PrzyciskDrukuj.Caption = "Drukuj listę";
            this.PrzyciskDrukuj.Id = 5;
            this.PrzyciskDrukuj.Name = "PrzyciskDrukuj";
            this.PrzyciskDrukuj.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.PrzyciskDrukuj_ItemClick);
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
            this.barDockControlTop.Size = new System.Drawing.Size(996, 47);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 519);
            this.barDockControlBottom.Size = new System.Drawing.Size(996, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 47);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 472);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(996, 47);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 472);
            // 
            // PrzyjeciePojazdu_Lista_Okno
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(996, 519);
            this.Controls.Add(this.Lista);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "PrzyjeciePojazdu_Lista_Okno";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Lista zaświadczeń";
            ((System.ComponentModel.ISupportInitialize)(this.Lista)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.Dane)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.WidokListy)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PaskiNarzedzi)).EndInit();
            this.ResumeLayout(false);

        }
        #endregion
    }
}
