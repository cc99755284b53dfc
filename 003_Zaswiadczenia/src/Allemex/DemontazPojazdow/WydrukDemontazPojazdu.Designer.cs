namespace Allemex.DemontazPojazdow
{
    public class WydrukDemontazPojazdu : DevExpress.XtraReports.UI.XtraReport
    {
        private System.ComponentModel.IContainer components = null;

        #region Zmienne

        private DevExpress.XtraReports.UI.DetailBand Detail;
        private DevExpress.XtraReports.UI.PageHeaderBand PageHeader;
        private DevExpress.XtraReports.UI.PageFooterBand PageFooter;
        private DevExpress.XtraReports.UI.XRTable xrTable2;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow37;
        private DevExpress.XtraReports.UI.XRTableCell Komorka_PieczatkaFirmy;
        public DevExpress.XtraReports.UI.XRRichText PieczatkaFirmy;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell38;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow38;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell39;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow39;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell40;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow40;
        public DevExpress.XtraReports.UI.XRTableCell NumerDokumentu;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow41;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell41;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow42;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow43;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell43;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow44;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow45;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow46;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow47;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell47;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow48;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow49;
        public DevExpress.XtraReports.UI.XRTableCell PunktZbierania;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow50;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell49;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow51;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell50;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow52;
        public DevExpress.XtraReports.UI.XRTableCell NumerRejestracyjny_Kontener;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow53;
        public DevExpress.XtraReports.UI.XRTableCell MarkaPojazdu_Kontener;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow54;
        public DevExpress.XtraReports.UI.XRTableCell NumerVIN_Kontener;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow55;
        public DevExpress.XtraReports.UI.XRTableCell ZnakPanstwa_Kontener;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow56;
        public DevExpress.XtraReports.UI.XRTableCell Wlasciciel_Kontener;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow57;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell51;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow58;
        public DevExpress.XtraReports.UI.XRTableCell WlascicielAdres_Kontener;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow59;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell52;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow60;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow61;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell53;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow62;
        public DevExpress.XtraReports.UI.XRTableCell UpowaznionyAdres_Kontener;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow63;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell54;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow64;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow65;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell55;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow66;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow67;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell56;
        private DevExpress.XtraReports.UI.XRTable xrTable3;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow68;
        public DevExpress.XtraReports.UI.XRTableCell DataWystawienia;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow69;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell57;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow70;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell58;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow71;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell59;
        private DevExpress.XtraReports.UI.XRTable xrTable4;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow72;
        public DevExpress.XtraReports.UI.XRTableCell Miasto;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow73;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell60;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow74;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell61;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow75;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell62;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow76;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell63;
        public DevExpress.XtraReports.UI.XRTableCell PunktZbierania_Umowa_Komentarz;
        public DevExpress.XtraReports.UI.XRTableCell RodzajDzialalnosci;
        public DevExpress.XtraReports.UI.XRLabel NumerKopii;
        private DevExpress.XtraReports.UI.XRLabel xrLabel2;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell1;
        public DevExpress.XtraReports.UI.XRPictureBox LogoFirmy;
        private DevExpress.XtraReports.UI.XRLine xrLine1;
        private DevExpress.XtraReports.UI.XRLabel xrLabel30;
        private DevExpress.XtraReports.UI.TopMarginBand topMarginBand1;
        private DevExpress.XtraReports.UI.BottomMarginBand bottomMarginBand1;
        public DevExpress.XtraReports.UI.XRRichText Zezwolenie;
        private DevExpress.XtraReports.UI.XRTableCell Kontener_Zezwolenie;
        public DevExpress.XtraReports.UI.XRTableCell PunktZbierania_Umowa_Kontener;
        public DevExpress.XtraReports.UI.XRRichText PunktZbierania_Umowa;
        public DevExpress.XtraReports.UI.XRRichText NumerRejestracyjny;
        public DevExpress.XtraReports.UI.XRRichText MarkaPojazdu;
        public DevExpress.XtraReports.UI.XRRichText NumerVIN;
        public DevExpress.XtraReports.UI.XRRichText ZnakPanstwa;
        public DevExpress.XtraReports.UI.XRRichText Wlasciciel;
        public DevExpress.XtraReports.UI.XRRichText WlascicielAdres;
        public DevExpress.XtraReports.UI.XRRichText Oswiadczenie;
        private DevExpress.XtraReports.UI.XRTableCell Oswiadczenie_Kontener;
        public DevExpress.XtraReports.UI.XRRichText UpowaznionyAdres;
        public DevExpress.XtraReports.UI.XRRichText Upowazniony;
        private DevExpress.XtraReports.UI.XRTableCell Upowazniony_Kontener;
        public DevExpress.XtraReports.UI.XRRichText Uwagi;
        private DevExpress.XtraReports.UI.XRTableCell Uwagi_Kontener;
        private DevExpress.XtraReports.UI.XRTableCell DaneFirmy_Kontener;
        public DevExpress.XtraReports.UI.XRRichText DaneFirmy;
        public DevExpress.XtraReports.UI.XRLabel Wystawiajacy;

        #endregion
        
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow1;
        private DevExpress.XtraReports.UI.XRTableRow xrTableRow2;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell4;
        private DevExpress.XtraReports.UI.XRTableCell xrTableCell3;
        private DevExpress.XtraReports.UI.XRTableCell MasaPojazdu_Kontener;
        public DevExpress.XtraReports.UI.XRRichText MasaPojazdu;

        /// <summary>
        /// Initializes a new instance of the <see cref="WydrukDemontazPojazdu"/> class.
        /// </summary>
        public WydrukDemontazPojazdu()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null)) {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Kod wygenerowany przez projektanta

        /// <summary>
        /// Initializes the component.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(WydrukDemontazPojazdu));
            this.Detail = new DevExpress.XtraReports.UI.DetailBand();
            this.xrTable2 = new DevExpress.XtraReports.UI.XRTable();
            this.xrTableRow37 = new DevExpress.XtraReports.UI.XRTableRow();
            this.xrTableCell1 = new DevExpress.XtraReports.UI.XRTableCell();
            this.LogoFirmy = new DevExpress.XtraReports.UI.XRPictureBox();
            this.Komorka_PieczatkaFirmy = new DevExpress.XtraReports.UI.XRTableCell();
            this.PieczatkaFirmy = new DevExpress.XtraReports.UI.XRRichText();
            this.xrTableCell38 = new DevExpress.XtraReports.UI.XRTableCell();
            this.NumerKopii = new DevExpress.XtraReports.UI.XRLabel();
            this.xrLabel2 = new DevExpress.XtraReports.UI.XRLabel();
            this.xrTableRow38 = new DevExpress.XtraReports.UI.XRTableRow();
            this.xrTableCell39 = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow39 = new DevExpress.XtraReports.UI.XRTableRow();
            this.xrTableCell40 = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow40 = new DevExpress.XtraReports.UI.XRTableRow();
            this.NumerDokumentu = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow41 = new DevExpress.XtraReports.UI.XRTableRow();
            this.xrTableCell41 = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow42 = new DevExpress.XtraReports.UI.XRTableRow();
            this.Kontener_Zezwolenie = new DevExpress.XtraReports.UI.XRTableCell();
            this.Zezwolenie = new DevExpress.XtraReports.UI.XRRichText();
            this.xrTableRow43 = new DevExpress.XtraReports.UI.XRTableRow();
            this.xrTableCell43 = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow44 = new DevExpress.XtraReports.UI.XRTableRow();
            this.PunktZbierania_Umowa_Kontener = new DevExpress.XtraReports.UI.XRTableCell();
            this.PunktZbierania_Umowa = new DevExpress.XtraReports.UI.XRRichText();
            this.xrTableRow45 = new DevExpress.XtraReports.UI.XRTableRow();
            this.PunktZbierania_Umowa_Komentarz = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow46 = new DevExpress.XtraReports.UI.XRTableRow();
            this.DaneFirmy_Kontener = new DevExpress.XtraReports.UI.XRTableCell();
            this.DaneFirmy = new DevExpress.XtraReports.UI.XRRichText();
            this.xrTableRow47 = new DevExpress.XtraReports.UI.XRTableRow();
            this.xrTableCell47 = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow48 = new DevExpress.XtraReports.UI.XRTableRow();
            this.RodzajDzialalnosci = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow49 = new DevExpress.XtraReports.UI.XRTableRow();
            this.PunktZbierania = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow50 = new DevExpress.XtraReports.UI.XRTableRow();
            this.xrTableCell49 = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow51 = new DevExpress.XtraReports.UI.XRTableRow();
            this.xrTableCell50 = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow52 = new DevExpress.XtraReports.UI.XRTableRow();
            this.NumerRejestracyjny_Kontener = new DevExpress.XtraReports.UI.XRTableCell();
            this.NumerRejestracyjny = new DevExpress.XtraReports.UI.XRRichText();
            this.xrTableRow53 = new DevExpress.XtraReports.UI.XRTableRow();
            this.MarkaPojazdu_Kontener = new DevExpress.XtraReports.UI.XRTableCell();
            this.MarkaPojazdu = new DevExpress.XtraReports.UI.XRRichText();
            this.xrTableRow54 = new DevExpress.XtraReports.UI.XRTableRow();
            this.NumerVIN_Kontener = new DevExpress.XtraReports.UI.XRTableCell();
            this.NumerVIN = new DevExpress.XtraReports.UI.XRRichText();
            this.xrTableRow1 = new DevExpress.XtraReports.UI.XRTableRow();
            this.MasaPojazdu_Kontener = new DevExpress.XtraReports.UI.XRTableCell();
            this.MasaPojazdu = new DevExpress.XtraReports.UI.XRRichText();
            this.xrTableRow2 = new DevExpress.XtraReports.UI.XRTableRow();
            this.xrTableCell4 = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableCell3 = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow55 = new DevExpress.XtraReports.UI.XRTableRow();
            this.ZnakPanstwa_Kontener = new DevExpress.XtraReports.UI.XRTableCell();
            this.ZnakPanstwa = new DevExpress.XtraReports.UI.XRRichText();
            this.xrTableRow56 = new DevExpress.XtraReports.UI.XRTableRow();
            this.Wlasciciel_Kontener = new DevExpress.XtraReports.UI.XRTableCell();
            this.Wlasciciel = new DevExpress.XtraReports.UI.XRRichText();
            this.xrTableRow57 = new DevExpress.XtraReports.UI.XRTableRow();
            this.xrTableCell51 = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow58 = new DevExpress.XtraReports.UI.XRTableRow();
            this.WlascicielAdres_Kontener = new DevExpress.XtraReports.UI.XRTableCell();
            this.WlascicielAdres = new DevExpress.XtraReports.UI.XRRichText();
            this.xrTableRow59 = new DevExpress.XtraReports.UI.XRTableRow();
            this.xrTableCell52 = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow60 = new DevExpress.XtraReports.UI.XRTableRow();
            this.Upowazniony_Kontener = new DevExpress.XtraReports.UI.XRTableCell();
            this.Upowazniony = new DevExpress.XtraReports.UI.XRRichText();
            this.xrTableRow61 = new DevExpress.XtraReports.UI.XRTableRow();
            this.xrTableCell53 = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow62 = new DevExpress.XtraReports.UI.XRTableRow();
            this.UpowaznionyAdres_Kontener = new DevExpress.XtraReports.UI.XRTableCell();
            this.UpowaznionyAdres = new DevExpress.XtraReports.UI.XRRichText();
            this.xrTableRow63 = new DevExpress.XtraReports.UI.XRTableRow();
            this.xrTableCell54 = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow64 = new DevExpress.XtraReports.UI.XRTableRow();
            this.Oswiadczenie_Kontener = new DevExpress.XtraReports.UI.XRTableCell();
            this.Oswiadczenie = new DevExpress.XtraReports.UI.XRRichText();
            this.xrTableRow65 = new DevExpress.XtraReports.UI.XRTableRow();
            this.xrTableCell55 = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow66 = new DevExpress.XtraReports.UI.XRTableRow();
            this.Uwagi_Kontener = new DevExpress.XtraReports.UI.XRTableCell();
            this.Uwagi = new DevExpress.XtraReports.UI.XRRichText();
            this.xrTableRow67 = new DevExpress.XtraReports.UI.XRTableRow();
            this.xrTableCell56 = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTable3 = new DevExpress.XtraReports.UI.XRTable();
            this.xrTableRow68 = new DevExpress.XtraReports.UI.XRTableRow();
            this.DataWystawienia = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow69 = new DevExpress.XtraReports.UI.XRTableRow();
            this.xrTableCell57 = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow70 = new DevExpress.XtraReports.UI.XRTableRow();
            this.xrTableCell58 = new DevExpress.XtraReports.UI.XRTableCell();
            this.Wystawiajacy = new DevExpress.XtraReports.UI.XRLabel();
            this.xrTableRow71 = new DevExpress.XtraReports.UI.XRTableRow();
            this.xrTableCell59 = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTable4 = new DevExpress.XtraReports.UI.XRTable();
            this.xrTableRow72 = new DevExpress.XtraReports.UI.XRTableRow();
            this.Miasto = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow73 = new DevExpress.XtraReports.UI.XRTableRow();
            this.xrTableCell60 = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow74 = new DevExpress.XtraReports.UI.XRTableRow();
            this.xrTableCell61 = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow75 = new DevExpress.XtraReports.UI.XRTableRow();
            this.xrTableCell62 = new DevExpress.XtraReports.UI.XRTableCell();
            this.xrTableRow76 = new DevExpress.XtraReports.UI.XRTableRow();
            this.xrTableCell63 = new DevExpress.XtraReports.UI.XRTableCell();
            this.PageHeader = new DevExpress.XtraReports.UI.PageHeaderBand();
            this.PageFooter = new DevExpress.XtraReports.UI.PageFooterBand();
            this.xrLine1 = new DevExpress.XtraReports.UI.XRLine();
            this.xrLabel30 = new DevExpress.XtraReports.UI.XRLabel();
            this.topMarginBand1 = new DevExpress.XtraReports.UI.TopMarginBand();
            this.bottomMarginBand1 = new DevExpress.XtraReports.UI.BottomMarginBand();
            ((System.ComponentModel.ISupportInitialize)(this.xrTable2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PieczatkaFirmy)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.Zezwolenie)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PunktZbierania_Umowa)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.DaneFirmy)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.NumerRejestracyjny)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.MarkaPojazdu)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.NumerVIN)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.MasaPojazdu)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.ZnakPanstwa)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.Wlasciciel)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.WlascicielAdres)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.Upowazniony)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.UpowaznionyAdres)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.Oswiadczenie)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.Uwagi)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xrTable3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xrTable4)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this)).BeginInit();
            // 
            // Detail
            // 
            this.Detail.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.xrTable2});
            this.Detail.HeightF = 974F;
            this.Detail.Name = "Detail";
            this.Detail.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // xrTable2
            // 
            this.xrTable2.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this.xrTable2.Name = "xrTable2";
            this.xrTable2.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTable2.Rows.AddRange(new DevExpress.XtraReports.UI.XRTableRow[] {
            this.xrTableRow37,
            this.xrTableRow38,
            this.xrTableRow39,
            this.xrTableRow40,
            this.xrTableRow41,
            this.xrTableRow42,
            this.xrTableRow43,
            this.xrTableRow44,
            this.xrTableRow45,
            this.xrTableRow46,
            this.xrTableRow47,
            this.xrTableRow48,
            this.xrTableRow49,
            this.xrTableRow50,
            this.xrTableRow51,
            this.xrTableRow52,
            this.xrTableRow53,
            this.xrTableRow54,
            this.xrTableRow1,
            this.xrTableRow2,
            this.xrTableRow55,
            this.xrTableRow56,
            this.xrTableRow57,
            this.xrTableRow58,
            this.xrTableRow59,
            this.xrTableRow60,
            this.xrTableRow61,
            this.xrTableRow62,
            this.xrTableRow63,
            this.xrTableRow64,
            this.xrTableRow65,
            this.xrTableRow66,
            this.xrTableRow67,
            this.xrTableRow76});
            this.xrTable2.SizeF = new System.Drawing.SizeF(727F, 916F);
            this.xrTable2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // xrTableRow37
            // 
            this.xrTableRow37.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.xrTableCell1,
            this.Komorka_PieczatkaFirmy,
            this.xrTableCell38});
            this.xrTableRow37.Name = "xrTableRow37";
            this.xrTableRow37.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow37.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow37.Weight = 0.0785876993166287;
            // 
            // xrTableCell1
            // 
            this.xrTableCell1.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.LogoFirmy});
            this.xrTableCell1.Name = "xrTableCell1";
            this.xrTableCell1.Text = "xrTableCell1";
            this.xrTableCell1.Weight = 0.23314993122420907;
            // 
            // LogoFirmy
            // 
            this.LogoFirmy.LocationFloat = new DevExpress.Utils.PointFloat(1F, 1F);
            this.LogoFirmy.Name = "LogoFirmy";
            this.LogoFirmy.SizeF = new System.Drawing.SizeF(166F, 57F);
            this.LogoFirmy.Sizing = DevExpress.XtraPrinting.ImageSizeMode.StretchImage;
            // 
            // Komorka_PieczatkaFirmy
            // 
            this.Komorka_PieczatkaFirmy.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.PieczatkaFirmy});
            this.Komorka_PieczatkaFirmy.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.Komorka_PieczatkaFirmy.Multiline = true;
            this.Komorka_PieczatkaFirmy.Name = "Komorka_PieczatkaFirmy";
            this.Komorka_PieczatkaFirmy.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Komorka_PieczatkaFirmy.StylePriority.UseFont = false;
            this.Komorka_PieczatkaFirmy.Text = "Komorka_PieczatkaFirmy";
            this.Komorka_PieczatkaFirmy.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.Komorka_PieczatkaFirmy.Weight = 0.6127922971114168;
            // 
            // PieczatkaFirmy
            // 
            this.PieczatkaFirmy.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.PieczatkaFirmy.LocationFloat = new DevExpress.Utils.PointFloat(1F, 0.9999911F);
            this.PieczatkaFirmy.Name = "PieczatkaFirmy";
            this.PieczatkaFirmy.SerializableRtfString = resources.GetString("PieczatkaFirmy.SerializableRtfString");
            this.PieczatkaFirmy.SizeF = new System.Drawing.SizeF(440F, 57F);
            this.PieczatkaFirmy.StylePriority.UseFont = false;
            // 
            // xrTableCell38
            // 
            this.xrTableCell38.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.NumerKopii,
            this.xrLabel2});
            this.xrTableCell38.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.xrTableCell38.Name = "xrTableCell38";
            this.xrTableCell38.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.xrTableCell38.Text = "Egz. Nr.";
            this.xrTableCell38.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableCell38.Weight = 0.15405777166437415;
            // 
            // NumerKopii
            // 
            this.NumerKopii.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.NumerKopii.LocationFloat = new DevExpress.Utils.PointFloat(68F, 4F);
            this.NumerKopii.Name = "NumerKopii";
            this.NumerKopii.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.NumerKopii.SizeF = new System.Drawing.SizeF(40F, 23F);
            this.NumerKopii.StylePriority.UseFont = false;
            this.NumerKopii.StylePriority.UseTextAlignment = false;
            this.NumerKopii.Text = "1";
            this.NumerKopii.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter;
            // 
            // xrLabel2
            // 
            this.xrLabel2.LocationFloat = new DevExpress.Utils.PointFloat(10F, 4F);
            this.xrLabel2.Name = "xrLabel2";
            this.xrLabel2.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.xrLabel2.SizeF = new System.Drawing.SizeF(54F, 23F);
            this.xrLabel2.StylePriority.UseTextAlignment = false;
            this.xrLabel2.Text = "Egz. Nr.";
            this.xrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft;
            // 
            // xrTableRow38
            // 
            this.xrTableRow38.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.xrTableCell39});
            this.xrTableRow38.Name = "xrTableRow38";
            this.xrTableRow38.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow38.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow38.Weight = 0.01366742596810934;
            // 
            // xrTableCell39
            // 
            this.xrTableCell39.Font = new System.Drawing.Font("Arial", 6.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.xrTableCell39.Name = "xrTableCell39";
            this.xrTableCell39.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.xrTableCell39.StylePriority.UseFont = false;
            this.xrTableCell39.Text = "(pieczęć firmowa lub nagłówek przedsiębiorcy wydającego zaświadczenie)";
            this.xrTableCell39.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableCell39.Weight = 1;
            // 
            // xrTableRow39
            // 
            this.xrTableRow39.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.xrTableCell40});
            this.xrTableRow39.Name = "xrTableRow39";
            this.xrTableRow39.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow39.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow39.Weight = 0.028473804100227786;
            // 
            // xrTableCell40
            // 
            this.xrTableCell40.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold);
            this.xrTableCell40.Name = "xrTableCell40";
            this.xrTableCell40.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.xrTableCell40.StylePriority.UseFont = false;
            this.xrTableCell40.Text = "ZAŚWIADCZENIE O DEMONTAŻU POJAZDU";
            this.xrTableCell40.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter;
            this.xrTableCell40.Weight = 1;
            // 
            // xrTableRow40
            // 
            this.xrTableRow40.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.NumerDokumentu});
            this.xrTableRow40.Name = "xrTableRow40";
            this.xrTableRow40.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow40.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow40.Weight = 0.02619589977220957;
            // 
            // NumerDokumentu
            // 
            this.NumerDokumentu.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold);
            this.NumerDokumentu.Name = "NumerDokumentu";
            this.NumerDokumentu.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.NumerDokumentu.StylePriority.UseFont = false;
            this.NumerDokumentu.Text = "Nr ......./........./..........";
            this.NumerDokumentu.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter;
            this.NumerDokumentu.Weight = 1;
            // 
            // xrTableRow41
            // 
            this.xrTableRow41.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.xrTableCell41});
            this.xrTableRow41.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.xrTableRow41.Name = "xrTableRow41";
            this.xrTableRow41.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow41.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            this.xrTableRow41.Weight = 0.04100227790432802;
            // 
            // xrTableCell41
            // 
            this.xrTableCell41.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.xrTableCell41.Multiline = true;
            this.xrTableCell41.Name = "xrTableCell41";
            this.xrTableCell41.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.xrTableCell41.StylePriority.UseFont = false;
            this.xrTableCell41.StylePriority.UseTextAlignment = false;
            this.xrTableCell41.Text = "Na podstawie art. 24 ustawy z dnia 20 stycznia 2005 r. o recyklingu pojazdów\r\n wy" +
    "cofanych z eksploatacji (Dz. U. Nr 25, poz. 202, z późń. zm.)";
            this.xrTableCell41.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter;
            this.xrTableCell41.Weight = 1;
            // 
            // xrTableRow42
            // 
            this.xrTableRow42.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.Kontener_Zezwolenie});
            this.xrTableRow42.Name = "xrTableRow42";
            this.xrTableRow42.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow42.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow42.Weight = 0.04214123006833713;
            // 
            // Kontener_Zezwolenie
            // 
            this.Kontener_Zezwolenie.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.Zezwolenie});
            this.Kontener_Zezwolenie.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.Kontener_Zezwolenie.Multiline = true;
            this.Kontener_Zezwolenie.Name = "Kontener_Zezwolenie";
            this.Kontener_Zezwolenie.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Kontener_Zezwolenie.Text = "oraz działając na podstawie posiadanego zezwolenia/pozwolenia zintegrowanego/dec" +
    "yzji w zakresie zbierania\r\nodpadów/gospodarki odpadami wydanego przez ";
            this.Kontener_Zezwolenie.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.Kontener_Zezwolenie.Weight = 1;
            // 
            // Zezwolenie
            // 
            this.Zezwolenie.Font = new System.Drawing.Font("Arial", 9.75F);
            this.Zezwolenie.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this.Zezwolenie.Name = "Zezwolenie";
            this.Zezwolenie.SerializableRtfString = resources.GetString("Zezwolenie.SerializableRtfString");
            this.Zezwolenie.SizeF = new System.Drawing.SizeF(727F, 37.00002F);
            this.Zezwolenie.StylePriority.UseFont = false;
            // 
            // xrTableRow43
            // 
            this.xrTableRow43.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.xrTableCell43});
            this.xrTableRow43.Name = "xrTableRow43";
            this.xrTableRow43.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow43.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow43.Weight = 0.014806378132118452;
            // 
            // xrTableCell43
            // 
            this.xrTableCell43.Font = new System.Drawing.Font("Arial", 6.75F);
            this.xrTableCell43.Name = "xrTableCell43";
            this.xrTableCell43.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.xrTableCell43.StylePriority.UseFont = false;
            this.xrTableCell43.Text = "(nazwa i adres organu administracji publicznej)";
            this.xrTableCell43.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            this.xrTableCell43.Weight = 1;
            // 
            // xrTableRow44
            // 
            this.xrTableRow44.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.PunktZbierania_Umowa_Kontener});
            this.xrTableRow44.Name = "xrTableRow44";
            this.xrTableRow44.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow44.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow44.Weight = 0.02619589977220957;
            // 
            // PunktZbierania_Umowa_Kontener
            // 
            this.PunktZbierania_Umowa_Kontener.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.PunktZbierania_Umowa});
            this.PunktZbierania_Umowa_Kontener.Font = new System.Drawing.Font("Arial", 9.75F);
            this.PunktZbierania_Umowa_Kontener.Name = "PunktZbierania_Umowa_Kontener";
            this.PunktZbierania_Umowa_Kontener.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.PunktZbierania_Umowa_Kontener.StylePriority.UseFont = false;
            this.PunktZbierania_Umowa_Kontener.Text = "i umowy zawartej z:";
            this.PunktZbierania_Umowa_Kontener.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft;
            this.PunktZbierania_Umowa_Kontener.Weight = 1;
            // 
            // PunktZbierania_Umowa
            // 
            this.PunktZbierania_Umowa.Font = new System.Drawing.Font("Arial", 9.75F);
            this.PunktZbierania_Umowa.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this.PunktZbierania_Umowa.Name = "PunktZbierania_Umowa";
            this.PunktZbierania_Umowa.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 2, 0, 100F);
            this.PunktZbierania_Umowa.SerializableRtfString = resources.GetString("PunktZbierania_Umowa.SerializableRtfString");
            this.PunktZbierania_Umowa.SizeF = new System.Drawing.SizeF(727.0001F, 23.00002F);
            this.PunktZbierania_Umowa.StylePriority.UseFont = false;
            this.PunktZbierania_Umowa.StylePriority.UsePadding = false;
            // 
            // xrTableRow45
            // 
            this.xrTableRow45.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.PunktZbierania_Umowa_Komentarz});
            this.xrTableRow45.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.xrTableRow45.Name = "xrTableRow45";
            this.xrTableRow45.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow45.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow45.Weight = 0.018223234624145785;
            // 
            // PunktZbierania_Umowa_Komentarz
            // 
            this.PunktZbierania_Umowa_Komentarz.Font = new System.Drawing.Font("Arial", 6.75F);
            this.PunktZbierania_Umowa_Komentarz.Name = "PunktZbierania_Umowa_Komentarz";
            this.PunktZbierania_Umowa_Komentarz.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.PunktZbierania_Umowa_Komentarz.StylePriority.UseFont = false;
            this.PunktZbierania_Umowa_Komentarz.StylePriority.UseTextAlignment = false;
            this.PunktZbierania_Umowa_Komentarz.Text = "(nazwa i adres siedziby przedsiębiorcy oraz numer identyfikacji REGON, z którym " +
    "została zawarta umowa)";
            this.PunktZbierania_Umowa_Komentarz.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            this.PunktZbierania_Umowa_Komentarz.Weight = 1;
            // 
            // xrTableRow46
            // 
            this.xrTableRow46.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.DaneFirmy_Kontener});
            this.xrTableRow46.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.xrTableRow46.Name = "xrTableRow46";
            this.xrTableRow46.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow46.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow46.Weight = 0.023917995444191344;
            // 
            // DaneFirmy_Kontener
            // 
            this.DaneFirmy_Kontener.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.DaneFirmy});
            this.DaneFirmy_Kontener.Font = new System.Drawing.Font("Arial", 9.75F);
            this.DaneFirmy_Kontener.Multiline = true;
            this.DaneFirmy_Kontener.Name = "DaneFirmy_Kontener";
            this.DaneFirmy_Kontener.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.DaneFirmy_Kontener.StylePriority.UseFont = false;
            this.DaneFirmy_Kontener.Text = "jako:";
            this.DaneFirmy_Kontener.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.DaneFirmy_Kontener.Weight = 1;
            // 
            // DaneFirmy
            // 
            this.DaneFirmy.Font = new System.Drawing.Font("Arial", 9.75F);
            this.DaneFirmy.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this.DaneFirmy.Name = "DaneFirmy";
            this.DaneFirmy.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 2, 0, 100F);
            this.DaneFirmy.SerializableRtfString = resources.GetString("DaneFirmy.SerializableRtfString");
            this.DaneFirmy.SizeF = new System.Drawing.SizeF(727F, 21F);
            this.DaneFirmy.StylePriority.UseFont = false;
            this.DaneFirmy.StylePriority.UsePadding = false;
            // 
            // xrTableRow47
            // 
            this.xrTableRow47.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.xrTableCell47});
            this.xrTableRow47.Name = "xrTableRow47";
            this.xrTableRow47.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow47.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow47.Weight = 0.014806378132118452;
            // 
            // xrTableCell47
            // 
            this.xrTableCell47.Font = new System.Drawing.Font("Arial", 6.75F);
            this.xrTableCell47.Name = "xrTableCell47";
            this.xrTableCell47.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.xrTableCell47.StylePriority.UseFont = false;
            this.xrTableCell47.Text = "(nazwa, adres siedziby przedsiębiorcy oraz numer identyfikacji REGON)";
            this.xrTableCell47.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            this.xrTableCell47.Weight = 1;
            // 
            // xrTableRow48
            // 
            this.xrTableRow48.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.RodzajDzialalnosci});
            this.xrTableRow48.Name = "xrTableRow48";
            this.xrTableRow48.Weight = 0.025056947608200455;
            // 
            // RodzajDzialalnosci
            // 
            this.RodzajDzialalnosci.Font = new System.Drawing.Font("Arial", 9.75F);
            this.RodzajDzialalnosci.Name = "RodzajDzialalnosci";
            this.RodzajDzialalnosci.StylePriority.UseFont = false;
            this.RodzajDzialalnosci.StylePriority.UseTextAlignment = false;
            this.RodzajDzialalnosci.Text = "prowadząc stację demontażu pojazdu/punkt zbierania pojazdów w: ";
            this.RodzajDzialalnosci.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft;
            this.RodzajDzialalnosci.Weight = 1;
            // 
            // xrTableRow49
            // 
            this.xrTableRow49.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.PunktZbierania});
            this.xrTableRow49.Name = "xrTableRow49";
            this.xrTableRow49.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow49.StylePriority.UseTextAlignment = false;
            this.xrTableRow49.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter;
            this.xrTableRow49.Weight = 0.02733485193621868;
            // 
            // PunktZbierania
            // 
            this.PunktZbierania.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
            this.PunktZbierania.Multiline = true;
            this.PunktZbierania.Name = "PunktZbierania";
            this.PunktZbierania.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.PunktZbierania.StylePriority.UseFont = false;
            this.PunktZbierania.StylePriority.UseTextAlignment = false;
            this.PunktZbierania.Text = "%PUNKT_ZBIERANIA%";
            this.PunktZbierania.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter;
            this.PunktZbierania.Weight = 1;
            // 
            // xrTableRow50
            // 
            this.xrTableRow50.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.xrTableCell49});
            this.xrTableRow50.Name = "xrTableRow50";
            this.xrTableRow50.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow50.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow50.Weight = 0.014806378132118452;
            // 
            // xrTableCell49
            // 
            this.xrTableCell49.Font = new System.Drawing.Font("Arial", 6.75F);
            this.xrTableCell49.Name = "xrTableCell49";
            this.xrTableCell49.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.xrTableCell49.StylePriority.UseFont = false;
            this.xrTableCell49.Text = "(adres)";
            this.xrTableCell49.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            this.xrTableCell49.Weight = 1;
            // 
            // xrTableRow51
            // 
            this.xrTableRow51.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.xrTableCell50});
            this.xrTableRow51.Name = "xrTableRow51";
            this.xrTableRow51.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow51.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow51.Weight = 0.02164009111617312;
            // 
            // xrTableCell50
            // 
            this.xrTableCell50.Font = new System.Drawing.Font("Arial", 9.75F);
            this.xrTableCell50.Name = "xrTableCell50";
            this.xrTableCell50.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.xrTableCell50.StylePriority.UseFont = false;
            this.xrTableCell50.Text = "zaświadczam, że przyjąłem do demontażu pojazd o następujących danych:";
            this.xrTableCell50.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableCell50.Weight = 1;
            // 
            // xrTableRow52
            // 
            this.xrTableRow52.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.NumerRejestracyjny_Kontener});
            this.xrTableRow52.Name = "xrTableRow52";
            this.xrTableRow52.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow52.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow52.Weight = 0.02164009111617312;
            // 
            // NumerRejestracyjny_Kontener
            // 
            this.NumerRejestracyjny_Kontener.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.NumerRejestracyjny});
            this.NumerRejestracyjny_Kontener.Font = new System.Drawing.Font("Arial", 9.75F);
            this.NumerRejestracyjny_Kontener.Name = "NumerRejestracyjny_Kontener";
            this.NumerRejestracyjny_Kontener.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.NumerRejestracyjny_Kontener.StylePriority.UseFont = false;
            this.NumerRejestracyjny_Kontener.StylePriority.UseTextAlignment = false;
            this.NumerRejestracyjny_Kontener.Text = "1. Numer rejestracyjny pojazdu: %WARTOSC%";
            this.NumerRejestracyjny_Kontener.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft;
            this.NumerRejestracyjny_Kontener.Weight = 1;
            // 
            // NumerRejestracyjny
            // 
            this.NumerRejestracyjny.Font = new System.Drawing.Font("Arial", 9.75F);
            this.NumerRejestracyjny.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this.NumerRejestracyjny.Name = "NumerRejestracyjny";
            this.NumerRejestracyjny.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 2, 0, 100F);
            this.NumerRejestracyjny.SerializableRtfString = resources.GetString("NumerRejestracyjny.SerializableRtfString");
            this.NumerRejestracyjny.SizeF = new System.Drawing.SizeF(725.9999F, 19.00003F);
            this.NumerRejestracyjny.StylePriority.UseFont = false;
            this.NumerRejestracyjny.StylePriority.UsePadding = false;
            // 
            // xrTableRow53
            // 
            this.xrTableRow53.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.MarkaPojazdu_Kontener});
            this.xrTableRow53.Name = "xrTableRow53";
            this.xrTableRow53.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow53.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow53.Weight = 0.02164009111617312;
            // 
            // MarkaPojazdu_Kontener
            // 
            this.MarkaPojazdu_Kontener.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.MarkaPojazdu});
            this.MarkaPojazdu_Kontener.Font = new System.Drawing.Font("Arial", 9.75F);
            this.MarkaPojazdu_Kontener.Name = "MarkaPojazdu_Kontener";
            this.MarkaPojazdu_Kontener.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.MarkaPojazdu_Kontener.StylePriority.UseFont = false;
            this.MarkaPojazdu_Kontener.StylePriority.UseTextAlignment = false;
            this.MarkaPojazdu_Kontener.Text = "2. Marka %MARKA%, typ (jeżeli występuje) %TYP%, model %MODEL%";
            this.MarkaPojazdu_Kontener.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft;
            this.MarkaPojazdu_Kontener.Weight = 1;
            // 
            // MarkaPojazdu
            // 
            this.MarkaPojazdu.Font = new System.Drawing.Font("Arial", 9.75F);
            this.MarkaPojazdu.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this.MarkaPojazdu.Name = "MarkaPojazdu";
            this.MarkaPojazdu.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 2, 0, 100F);
            this.MarkaPojazdu.SerializableRtfString = resources.GetString("MarkaPojazdu.SerializableRtfString");
            this.MarkaPojazdu.SizeF = new System.Drawing.SizeF(726.0001F, 19F);
            this.MarkaPojazdu.StylePriority.UseFont = false;
            this.MarkaPojazdu.StylePriority.UsePadding = false;
            // 
            // xrTableRow54
            // 
            this.xrTableRow54.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.NumerVIN_Kontener});
            this.xrTableRow54.Name = "xrTableRow54";
            this.xrTableRow54.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow54.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow54.Weight = 0.02164009111617312;
            // 
            // NumerVIN_Kontener
            // 
            this.NumerVIN_Kontener.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.NumerVIN});
            this.NumerVIN_Kontener.Font = new System.Drawing.Font("Arial", 9.75F);
            this.NumerVIN_Kontener.Name = "NumerVIN_Kontener";
            this.NumerVIN_Kontener.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.NumerVIN_Kontener.StylePriority.UseFont = false;
            this.NumerVIN_Kontener.StylePriority.UseTextAlignment = false;
            this.NumerVIN_Kontener.Text = "3. Numer VIN albo numer nadwozia, podwozia lub ramy: %WARTOSC%";
            this.NumerVIN_Kontener.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft;
            this.NumerVIN_Kontener.Weight = 1;
            // 
            // NumerVIN
            // 
            this.NumerVIN.Font = new System.Drawing.Font("Arial", 9.75F);
            this.NumerVIN.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this.NumerVIN.Name = "NumerVIN";
            this.NumerVIN.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 2, 0, 100F);
            this.NumerVIN.SerializableRtfString = resources.GetString("NumerVIN.SerializableRtfString");
            this.NumerVIN.SizeF = new System.Drawing.SizeF(726.0001F, 18.99997F);
            this.NumerVIN.StylePriority.UseFont = false;
            this.NumerVIN.StylePriority.UsePadding = false;
            // 
            // xrTableRow1
            // 
            this.xrTableRow1.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.MasaPojazdu_Kontener});
            this.xrTableRow1.Name = "xrTableRow1";
            this.xrTableRow1.Weight = 0.02164009111617312;
            // 
            // MasaPojazdu_Kontener
            // 
            this.MasaPojazdu_Kontener.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.MasaPojazdu});
            this.MasaPojazdu_Kontener.Font = new System.Drawing.Font("Arial", 9.75F);
            this.MasaPojazdu_Kontener.Name = "MasaPojazdu_Kontener";
            this.MasaPojazdu_Kontener.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 2, 0, 100F);
            this.MasaPojazdu_Kontener.StylePriority.UseFont = false;
            this.MasaPojazdu_Kontener.StylePriority.UsePadding = false;
            this.MasaPojazdu_Kontener.StylePriority.UseTextAlignment = false;
            this.MasaPojazdu_Kontener.Text = "4. Masa pojazdu wycofanego z eksploatacji: %WARTOSC%";
            this.MasaPojazdu_Kontener.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft;
            this.MasaPojazdu_Kontener.Weight = 1;
            // 
            // MasaPojazdu
            // 
            this.MasaPojazdu.BorderWidth = 0F;
            this.MasaPojazdu.Font = new System.Drawing.Font("Arial", 9.75F);
            this.MasaPojazdu.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this.MasaPojazdu.Name = "MasaPojazdu";
            this.MasaPojazdu.SerializableRtfString = resources.GetString("MasaPojazdu.SerializableRtfString");
            this.MasaPojazdu.SizeF = new System.Drawing.SizeF(726F, 19F);
            this.MasaPojazdu.StylePriority.UseBorderWidth = false;
            this.MasaPojazdu.StylePriority.UseFont = false;
            // 
            // xrTableRow2
            // 
            this.xrTableRow2.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.xrTableCell4,
            this.xrTableCell3});
            this.xrTableRow2.Name = "xrTableRow2";
            this.xrTableRow2.Weight = 0.02164009111617312;
            // 
            // xrTableCell4
            // 
            this.xrTableCell4.Name = "xrTableCell4";
            this.xrTableCell4.Weight = 0.3865199449793672;
            // 
            // xrTableCell3
            // 
            this.xrTableCell3.Font = new System.Drawing.Font("Arial", 6.75F);
            this.xrTableCell3.Name = "xrTableCell3";
            this.xrTableCell3.StylePriority.UseFont = false;
            this.xrTableCell3.Text = "(wyrażona w Mg)";
            this.xrTableCell3.Weight = 0.6134800550206326;
            // 
            // xrTableRow55
            // 
            this.xrTableRow55.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.ZnakPanstwa_Kontener});
            this.xrTableRow55.Name = "xrTableRow55";
            this.xrTableRow55.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow55.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow55.Weight = 0.02164009111617312;
            // 
            // ZnakPanstwa_Kontener
            // 
            this.ZnakPanstwa_Kontener.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.ZnakPanstwa});
            this.ZnakPanstwa_Kontener.Font = new System.Drawing.Font("Arial", 9.75F);
            this.ZnakPanstwa_Kontener.Name = "ZnakPanstwa_Kontener";
            this.ZnakPanstwa_Kontener.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.ZnakPanstwa_Kontener.StylePriority.UseFont = false;
            this.ZnakPanstwa_Kontener.StylePriority.UseTextAlignment = false;
            this.ZnakPanstwa_Kontener.Text = "4. Znak wyróżniający państwa, w którym pojazd został zarejestrowany: %WARTOSC%";
            this.ZnakPanstwa_Kontener.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft;
            this.ZnakPanstwa_Kontener.Weight = 1;
            // 
            // ZnakPanstwa
            // 
            this.ZnakPanstwa.Font = new System.Drawing.Font("Arial", 9.75F);
            this.ZnakPanstwa.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this.ZnakPanstwa.Name = "ZnakPanstwa";
            this.ZnakPanstwa.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 2, 0, 100F);
            this.ZnakPanstwa.SerializableRtfString = resources.GetString("ZnakPanstwa.SerializableRtfString");
            this.ZnakPanstwa.SizeF = new System.Drawing.SizeF(727.0001F, 19F);
            this.ZnakPanstwa.StylePriority.UseFont = false;
            this.ZnakPanstwa.StylePriority.UsePadding = false;
            // 
            // xrTableRow56
            // 
            this.xrTableRow56.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.Wlasciciel_Kontener});
            this.xrTableRow56.Name = "xrTableRow56";
            this.xrTableRow56.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow56.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow56.Weight = 0.023917995444191344;
            // 
            // Wlasciciel_Kontener
            // 
            this.Wlasciciel_Kontener.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.Wlasciciel});
            this.Wlasciciel_Kontener.Font = new System.Drawing.Font("Arial", 9.75F);
            this.Wlasciciel_Kontener.Name = "Wlasciciel_Kontener";
            this.Wlasciciel_Kontener.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Wlasciciel_Kontener.StylePriority.UseFont = false;
            this.Wlasciciel_Kontener.StylePriority.UseTextAlignment = false;
            this.Wlasciciel_Kontener.Text = "5. Właściciel pojazdu: %WARTOSC%";
            this.Wlasciciel_Kontener.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft;
            this.Wlasciciel_Kontener.Weight = 1;
            // 
            // Wlasciciel
            // 
            this.Wlasciciel.Font = new System.Drawing.Font("Arial", 9.75F);
            this.Wlasciciel.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this.Wlasciciel.Name = "Wlasciciel";
            this.Wlasciciel.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 2, 0, 100F);
            this.Wlasciciel.SerializableRtfString = resources.GetString("Wlasciciel.SerializableRtfString");
            this.Wlasciciel.SizeF = new System.Drawing.SizeF(726F, 21F);
            this.Wlasciciel.StylePriority.UseFont = false;
            this.Wlasciciel.StylePriority.UsePadding = false;
            // 
            // xrTableRow57
            // 
            this.xrTableRow57.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.xrTableCell51});
            this.xrTableRow57.Name = "xrTableRow57";
            this.xrTableRow57.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow57.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow57.Weight = 0.01480637813211845;
            // 
            // xrTableCell51
            // 
            this.xrTableCell51.Font = new System.Drawing.Font("Arial", 6.75F);
            this.xrTableCell51.Name = "xrTableCell51";
            this.xrTableCell51.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.xrTableCell51.StylePriority.UseFont = false;
            this.xrTableCell51.Text = "(imię i nazwisko lub nazwa)";
            this.xrTableCell51.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            this.xrTableCell51.Weight = 1;
            // 
            // xrTableRow58
            // 
            this.xrTableRow58.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.WlascicielAdres_Kontener});
            this.xrTableRow58.Name = "xrTableRow58";
            this.xrTableRow58.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow58.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow58.Weight = 0.023917995444191344;
            // 
            // WlascicielAdres_Kontener
            // 
            this.WlascicielAdres_Kontener.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.WlascicielAdres});
            this.WlascicielAdres_Kontener.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.WlascicielAdres_Kontener.Name = "WlascicielAdres_Kontener";
            this.WlascicielAdres_Kontener.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.WlascicielAdres_Kontener.StylePriority.UseTextAlignment = false;
            this.WlascicielAdres_Kontener.Text = "%ADRES%, obywatelstwo %OBYWATELSTWO%";
            this.WlascicielAdres_Kontener.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter;
            this.WlascicielAdres_Kontener.Weight = 1;
            // 
            // WlascicielAdres
            // 
            this.WlascicielAdres.Font = new System.Drawing.Font("Arial", 9.75F);
            this.WlascicielAdres.LocationFloat = new DevExpress.Utils.PointFloat(0F, 3.051758E-05F);
            this.WlascicielAdres.Name = "WlascicielAdres";
            this.WlascicielAdres.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 2, 0, 100F);
            this.WlascicielAdres.SerializableRtfString = resources.GetString("WlascicielAdres.SerializableRtfString");
            this.WlascicielAdres.SizeF = new System.Drawing.SizeF(727.0001F, 21.00003F);
            this.WlascicielAdres.StylePriority.UseFont = false;
            this.WlascicielAdres.StylePriority.UsePadding = false;
            // 
            // xrTableRow59
            // 
            this.xrTableRow59.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.xrTableCell52});
            this.xrTableRow59.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.xrTableRow59.Name = "xrTableRow59";
            this.xrTableRow59.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow59.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow59.Weight = 0.014806378132118454;
            // 
            // xrTableCell52
            // 
            this.xrTableCell52.Font = new System.Drawing.Font("Arial", 6.75F);
            this.xrTableCell52.Name = "xrTableCell52";
            this.xrTableCell52.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.xrTableCell52.StylePriority.UseFont = false;
            this.xrTableCell52.StylePriority.UseTextAlignment = false;
            this.xrTableCell52.Text = "(adres zamieszkania lub siedziby)";
            this.xrTableCell52.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            this.xrTableCell52.Weight = 1;
            // 
            // xrTableRow60
            // 
            this.xrTableRow60.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.Upowazniony_Kontener});
            this.xrTableRow60.Name = "xrTableRow60";
            this.xrTableRow60.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow60.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow60.Weight = 0.023917995444191348;
            // 
            // Upowazniony_Kontener
            // 
            this.Upowazniony_Kontener.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.Upowazniony});
            this.Upowazniony_Kontener.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.Upowazniony_Kontener.Name = "Upowazniony_Kontener";
            this.Upowazniony_Kontener.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Upowazniony_Kontener.Text = "6. Osoba upoważniona przez właściciela (jeżeli występuje): %WARTOSC%";
            this.Upowazniony_Kontener.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.Upowazniony_Kontener.Weight = 1;
            // 
            // Upowazniony
            // 
            this.Upowazniony.Font = new System.Drawing.Font("Arial", 9.75F);
            this.Upowazniony.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this.Upowazniony.Name = "Upowazniony";
            this.Upowazniony.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 2, 0, 100F);
            this.Upowazniony.SerializableRtfString = resources.GetString("Upowazniony.SerializableRtfString");
            this.Upowazniony.SizeF = new System.Drawing.SizeF(727F, 21F);
            this.Upowazniony.StylePriority.UseFont = false;
            this.Upowazniony.StylePriority.UsePadding = false;
            // 
            // xrTableRow61
            // 
            this.xrTableRow61.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.xrTableCell53});
            this.xrTableRow61.Name = "xrTableRow61";
            this.xrTableRow61.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow61.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            this.xrTableRow61.Weight = 0.014806378132118454;
            // 
            // xrTableCell53
            // 
            this.xrTableCell53.Font = new System.Drawing.Font("Arial", 6.75F);
            this.xrTableCell53.Name = "xrTableCell53";
            this.xrTableCell53.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.xrTableCell53.StylePriority.UseFont = false;
            this.xrTableCell53.Text = "(imię i nazwisko lub nazwa)";
            this.xrTableCell53.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            this.xrTableCell53.Weight = 1;
            // 
            // xrTableRow62
            // 
            this.xrTableRow62.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.UpowaznionyAdres_Kontener});
            this.xrTableRow62.Name = "xrTableRow62";
            this.xrTableRow62.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow62.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow62.Weight = 0.023917995444191348;
            // 
            // UpowaznionyAdres_Kontener
            // 
            this.UpowaznionyAdres_Kontener.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.UpowaznionyAdres});
            this.UpowaznionyAdres_Kontener.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.UpowaznionyAdres_Kontener.Name = "UpowaznionyAdres_Kontener";
            this.UpowaznionyAdres_Kontener.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.UpowaznionyAdres_Kontener.StylePriority.UseTextAlignment = false;
            this.UpowaznionyAdres_Kontener.Text = "%ADRES%, obywatelstwo %OBYWATELSTWO%";
            this.UpowaznionyAdres_Kontener.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter;
            this.UpowaznionyAdres_Kontener.Weight = 1;
            // 
            // UpowaznionyAdres
            // 
            this.UpowaznionyAdres.Font = new System.Drawing.Font("Arial", 9.75F);
            this.UpowaznionyAdres.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this.UpowaznionyAdres.Name = "UpowaznionyAdres";
            this.UpowaznionyAdres.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 2, 0, 100F);
            this.UpowaznionyAdres.SerializableRtfString = resources.GetString("UpowaznionyAdres.SerializableRtfString");
            this.UpowaznionyAdres.SizeF = new System.Drawing.SizeF(727F, 21F);
            this.UpowaznionyAdres.StylePriority.UseFont = false;
            this.UpowaznionyAdres.StylePriority.UsePadding = false;
            // 
            // xrTableRow63
            // 
            this.xrTableRow63.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.xrTableCell54});
            this.xrTableRow63.Font = new System.Drawing.Font("Arial", 9.75F);
            this.xrTableRow63.Name = "xrTableRow63";
            this.xrTableRow63.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow63.StylePriority.UseFont = false;
            this.xrTableRow63.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow63.Weight = 0.014806378132118448;
            // 
            // xrTableCell54
            // 
            this.xrTableCell54.Font = new System.Drawing.Font("Arial", 6.75F);
            this.xrTableCell54.Name = "xrTableCell54";
            this.xrTableCell54.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.xrTableCell54.StylePriority.UseFont = false;
            this.xrTableCell54.StylePriority.UseTextAlignment = false;
            this.xrTableCell54.Text = "(adres zamieszkania lub siedziby)";
            this.xrTableCell54.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            this.xrTableCell54.Weight = 1;
            // 
            // xrTableRow64
            // 
            this.xrTableRow64.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.Oswiadczenie_Kontener});
            this.xrTableRow64.Name = "xrTableRow64";
            this.xrTableRow64.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow64.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow64.Weight = 0.07289293849658313;
            // 
            // Oswiadczenie_Kontener
            // 
            this.Oswiadczenie_Kontener.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.Oswiadczenie});
            this.Oswiadczenie_Kontener.Font = new System.Drawing.Font("Arial", 9.75F);
            this.Oswiadczenie_Kontener.Name = "Oswiadczenie_Kontener";
            this.Oswiadczenie_Kontener.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Oswiadczenie_Kontener.StylePriority.UseFont = false;
            this.Oswiadczenie_Kontener.Text = resources.GetString("Oswiadczenie_Kontener.Text");
            this.Oswiadczenie_Kontener.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.Oswiadczenie_Kontener.Weight = 1;
            // 
            // Oswiadczenie
            // 
            this.Oswiadczenie.Font = new System.Drawing.Font("Arial", 9.75F);
            this.Oswiadczenie.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this.Oswiadczenie.Name = "Oswiadczenie";
            this.Oswiadczenie.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 2, 0, 100F);
            this.Oswiadczenie.SerializableRtfString = resources.GetString("Oswiadczenie.SerializableRtfString");
            this.Oswiadczenie.SizeF = new System.Drawing.SizeF(727.0001F, 64.00006F);
            this.Oswiadczenie.StylePriority.UseFont = false;
            this.Oswiadczenie.StylePriority.UsePadding = false;
            // 
            // xrTableRow65
            // 
            this.xrTableRow65.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.xrTableCell55});
            this.xrTableRow65.Name = "xrTableRow65";
            this.xrTableRow65.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow65.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow65.Weight = 0.014806378132118452;
            // 
            // xrTableCell55
            // 
            this.xrTableCell55.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.xrTableCell55.Name = "xrTableCell55";
            this.xrTableCell55.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.xrTableCell55.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableCell55.Weight = 1;
            // 
            // xrTableRow66
            // 
            this.xrTableRow66.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.Uwagi_Kontener});
            this.xrTableRow66.Name = "xrTableRow66";
            this.xrTableRow66.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow66.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow66.Weight = 0.023917995444191348;
            // 
            // Uwagi_Kontener
            // 
            this.Uwagi_Kontener.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.Uwagi});
            this.Uwagi_Kontener.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.Uwagi_Kontener.Multiline = true;
            this.Uwagi_Kontener.Name = "Uwagi_Kontener";
            this.Uwagi_Kontener.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Uwagi_Kontener.Text = "7. Uwagi przedsiębiorcy: %UWAGI%";
            this.Uwagi_Kontener.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.Uwagi_Kontener.Weight = 1;
            // 
            // Uwagi
            // 
            this.Uwagi.Font = new System.Drawing.Font("Arial", 9.75F);
            this.Uwagi.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this.Uwagi.Name = "Uwagi";
            this.Uwagi.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 2, 0, 100F);
            this.Uwagi.SerializableRtfString = resources.GetString("Uwagi.SerializableRtfString");
            this.Uwagi.SizeF = new System.Drawing.SizeF(727F, 21F);
            this.Uwagi.StylePriority.UseFont = false;
            this.Uwagi.StylePriority.UsePadding = false;
            // 
            // xrTableRow67
            // 
            this.xrTableRow67.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.xrTableCell56});
            this.xrTableRow67.Name = "xrTableRow67";
            this.xrTableRow67.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow67.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow67.Weight = 0.20387243735763097;
            // 
            // xrTableCell56
            // 
            this.xrTableCell56.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.xrTable3,
            this.xrTable4});
            this.xrTableCell56.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.xrTableCell56.Name = "xrTableCell56";
            this.xrTableCell56.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.xrTableCell56.Text = "xrTableCell56";
            this.xrTableCell56.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableCell56.Weight = 1;
            // 
            // xrTable3
            // 
            this.xrTable3.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.xrTable3.LocationFloat = new DevExpress.Utils.PointFloat(446F, 19F);
            this.xrTable3.Name = "xrTable3";
            this.xrTable3.Rows.AddRange(new DevExpress.XtraReports.UI.XRTableRow[] {
            this.xrTableRow68,
            this.xrTableRow69,
            this.xrTableRow70,
            this.xrTableRow71});
            this.xrTable3.SizeF = new System.Drawing.SizeF(271F, 144F);
            this.xrTable3.StylePriority.UseFont = false;
            // 
            // xrTableRow68
            // 
            this.xrTableRow68.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.DataWystawienia});
            this.xrTableRow68.Name = "xrTableRow68";
            this.xrTableRow68.Weight = 0.168141592920354;
            // 
            // DataWystawienia
            // 
            this.DataWystawienia.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.DataWystawienia.Name = "DataWystawienia";
            this.DataWystawienia.StylePriority.UseFont = false;
            this.DataWystawienia.StylePriority.UseTextAlignment = false;
            this.DataWystawienia.Text = "DataWystawienia";
            this.DataWystawienia.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter;
            this.DataWystawienia.Weight = 1;
            // 
            // xrTableRow69
            // 
            this.xrTableRow69.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.xrTableCell57});
            this.xrTableRow69.Name = "xrTableRow69";
            this.xrTableRow69.Weight = 0.13274336283185842;
            // 
            // xrTableCell57
            // 
            this.xrTableCell57.Borders = DevExpress.XtraPrinting.BorderSide.Top;
            this.xrTableCell57.CanShrink = true;
            this.xrTableCell57.Font = new System.Drawing.Font("Arial", 6.75F);
            this.xrTableCell57.Name = "xrTableCell57";
            this.xrTableCell57.StylePriority.UseBorders = false;
            this.xrTableCell57.StylePriority.UseFont = false;
            this.xrTableCell57.StylePriority.UseTextAlignment = false;
            this.xrTableCell57.Text = "(data wydania zaświadczenia)";
            this.xrTableCell57.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            this.xrTableCell57.Weight = 1;
            // 
            // xrTableRow70
            // 
            this.xrTableRow70.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.xrTableCell58});
            this.xrTableRow70.Name = "xrTableRow70";
            this.xrTableRow70.Weight = 0.7104228121927237;
            // 
            // xrTableCell58
            // 
            this.xrTableCell58.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.Wystawiajacy});
            this.xrTableCell58.Name = "xrTableCell58";
            this.xrTableCell58.Weight = 1;
            // 
            // Wystawiajacy
            // 
            this.Wystawiajacy.LocationFloat = new DevExpress.Utils.PointFloat(4F, 44F);
            this.Wystawiajacy.Multiline = true;
            this.Wystawiajacy.Name = "Wystawiajacy";
            this.Wystawiajacy.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 2, 100F);
            this.Wystawiajacy.SizeF = new System.Drawing.SizeF(263F, 33F);
            this.Wystawiajacy.StylePriority.UsePadding = false;
            this.Wystawiajacy.StylePriority.UseTextAlignment = false;
            this.Wystawiajacy.Text = "Wystawiajacy";
            this.Wystawiajacy.TextAlignment = DevExpress.XtraPrinting.TextAlignment.BottomCenter;
            // 
            // xrTableRow71
            // 
            this.xrTableRow71.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.xrTableCell59});
            this.xrTableRow71.Name = "xrTableRow71";
            this.xrTableRow71.Weight = 0.2507374631268437;
            // 
            // xrTableCell59
            // 
            this.xrTableCell59.Borders = DevExpress.XtraPrinting.BorderSide.Top;
            this.xrTableCell59.Font = new System.Drawing.Font("Arial", 6.75F);
            this.xrTableCell59.Name = "xrTableCell59";
            this.xrTableCell59.StylePriority.UseBorders = false;
            this.xrTableCell59.StylePriority.UseFont = false;
            this.xrTableCell59.StylePriority.UseTextAlignment = false;
            this.xrTableCell59.Text = "(imię i nazwisko, podpis, pieczątka)**";
            this.xrTableCell59.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            this.xrTableCell59.Weight = 1;
            // 
            // xrTable4
            // 
            this.xrTable4.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.xrTable4.LocationFloat = new DevExpress.Utils.PointFloat(9.999994F, 18.99994F);
            this.xrTable4.Name = "xrTable4";
            this.xrTable4.Rows.AddRange(new DevExpress.XtraReports.UI.XRTableRow[] {
            this.xrTableRow72,
            this.xrTableRow73,
            this.xrTableRow74,
            this.xrTableRow75});
            this.xrTable4.SizeF = new System.Drawing.SizeF(271F, 144F);
            this.xrTable4.StylePriority.UseFont = false;
            // 
            // xrTableRow72
            // 
            this.xrTableRow72.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.Miasto});
            this.xrTableRow72.Name = "xrTableRow72";
            this.xrTableRow72.Weight = 0.14706086558535603;
            // 
            // Miasto
            // 
            this.Miasto.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.Miasto.Name = "Miasto";
            this.Miasto.StylePriority.UseFont = false;
            this.Miasto.StylePriority.UseTextAlignment = false;
            this.Miasto.Text = "Miasto";
            this.Miasto.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter;
            this.Miasto.Weight = 1;
            // 
            // xrTableRow73
            // 
            this.xrTableRow73.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.xrTableCell60});
            this.xrTableRow73.Name = "xrTableRow73";
            this.xrTableRow73.Weight = 0.11609999877706434;
            // 
            // xrTableCell60
            // 
            this.xrTableCell60.Borders = DevExpress.XtraPrinting.BorderSide.Top;
            this.xrTableCell60.CanShrink = true;
            this.xrTableCell60.Font = new System.Drawing.Font("Arial", 6.75F);
            this.xrTableCell60.Name = "xrTableCell60";
            this.xrTableCell60.StylePriority.UseBorders = false;
            this.xrTableCell60.StylePriority.UseFont = false;
            this.xrTableCell60.StylePriority.UseTextAlignment = false;
            this.xrTableCell60.Text = "(miejscowość)";
            this.xrTableCell60.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            this.xrTableCell60.Weight = 1;
            // 
            // xrTableRow74
            // 
            this.xrTableRow74.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.xrTableCell61});
            this.xrTableRow74.Name = "xrTableRow74";
            this.xrTableRow74.Weight = 0.621351827873616;
            // 
            // xrTableCell61
            // 
            this.xrTableCell61.Name = "xrTableCell61";
            this.xrTableCell61.Weight = 1;
            // 
            // xrTableRow75
            // 
            this.xrTableRow75.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.xrTableCell62});
            this.xrTableRow75.Name = "xrTableRow75";
            this.xrTableRow75.Weight = 0.2192993132267121;
            // 
            // xrTableCell62
            // 
            this.xrTableCell62.Borders = DevExpress.XtraPrinting.BorderSide.Top;
            this.xrTableCell62.Font = new System.Drawing.Font("Arial", 6.75F);
            this.xrTableCell62.Name = "xrTableCell62";
            this.xrTableCell62.StylePriority.UseBorders = false;
            this.xrTableCell62.StylePriority.UseFont = false;
            this.xrTableCell62.StylePriority.UseTextAlignment = false;
            this.xrTableCell62.Text = "(podpis właściciela przekazanego pojazdu lub osoby upoważnionej)";
            this.xrTableCell62.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            this.xrTableCell62.Weight = 1;
            // 
            // xrTableRow76
            // 
            this.xrTableRow76.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[] {
            this.xrTableCell63});
            this.xrTableRow76.Name = "xrTableRow76";
            this.xrTableRow76.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrTableRow76.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            this.xrTableRow76.Weight = 0.026195899772209562;
            // 
            // xrTableCell63
            // 
            this.xrTableCell63.Font = new System.Drawing.Font("Arial", 6.75F);
            this.xrTableCell63.Multiline = true;
            this.xrTableCell63.Name = "xrTableCell63";
            this.xrTableCell63.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.xrTableCell63.StylePriority.UseFont = false;
            this.xrTableCell63.Text = "*Skreślić wyrazy, jeżeli nie mają zastosowania.\r\n**Osoby upoważnionej przez przeds" +
    "iębiorcę do podpisywania zaświadczenia.";
            this.xrTableCell63.TextAlignment = DevExpress.XtraPrinting.TextAlignment.BottomLeft;
            this.xrTableCell63.Weight = 1;
            // 
            // PageHeader
            // 
            this.PageHeader.HeightF = 0F;
            this.PageHeader.Name = "PageHeader";
            this.PageHeader.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.PageHeader.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // PageFooter
            // 
            this.PageFooter.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.xrLine1,
            this.xrLabel30});
            this.PageFooter.HeightF = 38.33333F;
            this.PageFooter.Name = "PageFooter";
            this.PageFooter.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.PageFooter.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // xrLine1
            // 
            this.xrLine1.BorderWidth = 0F;
            this.xrLine1.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this.xrLine1.Name = "xrLine1";
            this.xrLine1.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.xrLine1.SizeF = new System.Drawing.SizeF(726F, 4F);
            // 
            // xrLabel30
            // 
            this.xrLabel30.Font = new System.Drawing.Font("Arial", 8F);
            this.xrLabel30.LocationFloat = new DevExpress.Utils.PointFloat(0F, 8.333333F);
            this.xrLabel30.Multiline = true;
            this.xrLabel30.Name = "xrLabel30";
            this.xrLabel30.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.xrLabel30.SizeF = new System.Drawing.SizeF(725F, 30F);
            this.xrLabel30.Text = "Wydrukowano przy użyciu oprogramowania opracowanego przez firmę allemex.example       " +
    "      (c) 2011 allemex.example                             http://www.allemex.example";
            this.xrLabel30.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter;
            // 
            // topMarginBand1
            // 
            this.topMarginBand1.HeightF = 42F;
            this.topMarginBand1.Name = "topMarginBand1";
            // 
            // bottomMarginBand1
            // 
            this.bottomMarginBand1.HeightF = 26F;
            this.bottomMarginBand1.Name = "bottomMarginBand1";
            // 
            // WydrukDemontazPojazdu
            // 
            this.Bands.AddRange(new DevExpress.XtraReports.UI.Band[] {
            this.Detail,
            this.PageHeader,
            this.PageFooter,
            this.topMarginBand1,
            this.bottomMarginBand1});
            this.DrawGrid = false;
            this.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.Margins = new System.Drawing.Printing.Margins(50, 50, 42, 26);
            this.PageHeight = 1169;
            this.PageWidth = 827;
            this.PaperKind = System.Drawing.Printing.PaperKind.A4;
            this.SnapGridSize = 2.083333F;
            this.Version = "10.2";
            ((System.ComponentModel.ISupportInitialize)(this.xrTable2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PieczatkaFirmy)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.Zezwolenie)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PunktZbierania_Umowa)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.DaneFirmy)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.NumerRejestracyjny)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.MarkaPojazdu)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.NumerVIN)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.MasaPojazdu)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.ZnakPanstwa)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.Wlasciciel)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.WlascicielAdres)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.Upowazniony)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.UpowaznionyAdres)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.Oswiadczenie)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.Uwagi)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xrTable3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xrTable4)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this)).EndInit();

        }

        #endregion
    }
}
