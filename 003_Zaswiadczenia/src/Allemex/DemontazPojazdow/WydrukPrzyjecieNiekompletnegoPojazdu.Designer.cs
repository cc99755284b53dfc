namespace Allemex.DemontazPojazdow
{
    partial class WydrukPrzyjecieNiekompletnegoPojazdu
    {
        private System.ComponentModel.IContainer components = null;

        #region Zmienne

        private DevExpress.XtraReports.UI.DetailBand Detail;
        public DevExpress.XtraReports.UI.XRPictureBox LogoFirmy;
        public DevExpress.XtraReports.UI.XRRichText PieczatkaFirmy;
        private DevExpress.XtraReports.UI.XRLabel xrLabel2;
        public DevExpress.XtraReports.UI.XRLabel NumerKopii;
        private DevExpress.XtraReports.UI.XRLabel xrLabel1;
        public DevExpress.XtraReports.UI.XRLabel NumerDokumentu;
        public DevExpress.XtraReports.UI.XRRichText DaneFirmy;
        public DevExpress.XtraReports.UI.XRLabel RodzajDzialalnosci;
        public DevExpress.XtraReports.UI.XRLabel PunktZbierania;
        public DevExpress.XtraReports.UI.XRLabel PunktZbierania_Umowa;
        public DevExpress.XtraReports.UI.XRLabel PunktZbierania_Umowa_Komentarz;
        public DevExpress.XtraReports.UI.XRRichText Zezwolenie;
        public DevExpress.XtraReports.UI.XRRichText NumerRejestracyjny;
        public DevExpress.XtraReports.UI.XRRichText MarkaPojazdu;
        public DevExpress.XtraReports.UI.XRRichText NumerVIN;
        public DevExpress.XtraReports.UI.XRRichText MasaPojazdu;
        public DevExpress.XtraReports.UI.XRRichText ZnakPanstwa;
        public DevExpress.XtraReports.UI.XRRichText Wlasciciel;
        public DevExpress.XtraReports.UI.XRRichText WlascicielAdres;
        public DevExpress.XtraReports.UI.XRRichText Upowazniony;
        public DevExpress.XtraReports.UI.XRRichText UpowaznionyAdres;
        public DevExpress.XtraReports.UI.XRRichText Oswiadczenie;
        public DevExpress.XtraReports.UI.XRRichText Uwagi;
        public DevExpress.XtraReports.UI.XRLabel Miasto;
        public DevExpress.XtraReports.UI.XRLabel DataWystawienia;
        public DevExpress.XtraReports.UI.XRLabel Wystawiajacy;
        private DevExpress.XtraReports.UI.TopMarginBand topMarginBand1;
        private DevExpress.XtraReports.UI.BottomMarginBand bottomMarginBand1;

        #endregion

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
            this.Detail = new DevExpress.XtraReports.UI.DetailBand();
            this.LogoFirmy = new DevExpress.XtraReports.UI.XRPictureBox();
            this.PieczatkaFirmy = new DevExpress.XtraReports.UI.XRRichText();
            this.xrLabel2 = new DevExpress.XtraReports.UI.XRLabel();
            this.NumerKopii = new DevExpress.XtraReports.UI.XRLabel();
            this.xrLabel1 = new DevExpress.XtraReports.UI.XRLabel();
            this.NumerDokumentu = new DevExpress.XtraReports.UI.XRLabel();
            this.DaneFirmy = new DevExpress.XtraReports.UI.XRRichText();
            this.RodzajDzialalnosci = new DevExpress.XtraReports.UI.XRLabel();
            this.PunktZbierania = new DevExpress.XtraReports.UI.XRLabel();
            this.PunktZbierania_Umowa = new DevExpress.XtraReports.UI.XRLabel();
            this.PunktZbierania_Umowa_Komentarz = new DevExpress.XtraReports.UI.XRLabel();
            this.Zezwolenie = new DevExpress.XtraReports.UI.XRRichText();
            this.NumerRejestracyjny = new DevExpress.XtraReports.UI.XRRichText();
            this.MarkaPojazdu = new DevExpress.XtraReports.UI.XRRichText();
            this.NumerVIN = new DevExpress.XtraReports.UI.XRRichText();
            this.MasaPojazdu = new DevExpress.XtraReports.UI.XRRichText();
            this.ZnakPanstwa = new DevExpress.XtraReports.UI.XRRichText();
            this.Wlasciciel = new DevExpress.XtraReports.UI.XRRichText();
            this.WlascicielAdres = new DevExpress.XtraReports.UI.XRRichText();
            this.Upowazniony = new DevExpress.XtraReports.UI.XRRichText();
            this.UpowaznionyAdres = new DevExpress.XtraReports.UI.XRRichText();
            this.Oswiadczenie = new DevExpress.XtraReports.UI.XRRichText();
            this.Uwagi = new DevExpress.XtraReports.UI.XRRichText();
            this.Miasto = new DevExpress.XtraReports.UI.XRLabel();
            this.DataWystawienia = new DevExpress.XtraReports.UI.XRLabel();
            this.Wystawiajacy = new DevExpress.XtraReports.UI.XRLabel();
            this.topMarginBand1 = new DevExpress.XtraReports.UI.TopMarginBand();
            this.bottomMarginBand1 = new DevExpress.XtraReports.UI.BottomMarginBand();
            ((System.ComponentModel.ISupportInitialize)(this.PieczatkaFirmy)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.DaneFirmy)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.Zezwolenie)).BeginInit();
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
            ((System.ComponentModel.ISupportInitialize)(this)).BeginInit();
            // 
            // Detail
            // 
            this.Detail.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.LogoFirmy,
            this.PieczatkaFirmy,
            this.xrLabel2,
            this.NumerKopii,
            this.xrLabel1,
            this.NumerDokumentu,
            this.DaneFirmy,
            this.RodzajDzialalnosci,
            this.PunktZbierania,
            this.PunktZbierania_Umowa,
            this.PunktZbierania_Umowa_Komentarz,
            this.Zezwolenie,
            this.NumerRejestracyjny,
            this.MarkaPojazdu,
            this.NumerVIN,
            this.MasaPojazdu,
            this.ZnakPanstwa,
            this.Wlasciciel,
            this.WlascicielAdres,
            this.Upowazniony,
            this.UpowaznionyAdres,
            this.Oswiadczenie,
            this.Uwagi,
            this.Miasto,
            this.DataWystawienia,
            this.Wystawiajacy});
            this.Detail.HeightF = 700F;
            this.Detail.Name = "Detail";
            this.Detail.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // LogoFirmy
            // 
            this.LogoFirmy.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this.LogoFirmy.Name = "LogoFirmy";
            this.LogoFirmy.SizeF = new System.Drawing.SizeF(166F, 57F);
            this.LogoFirmy.Sizing = DevExpress.XtraPrinting.ImageSizeMode.StretchImage;
            // 
            // PieczatkaFirmy
            // 
            this.PieczatkaFirmy.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
            this.PieczatkaFirmy.LocationFloat = new DevExpress.Utils.PointFloat(170F, 0F);
            this.PieczatkaFirmy.Name = "PieczatkaFirmy";
            this.PieczatkaFirmy.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.PieczatkaFirmy.SizeF = new System.Drawing.SizeF(440F, 57F);
            this.PieczatkaFirmy.StylePriority.UseFont = false;
            // 
            // xrLabel2
            // 
            this.xrLabel2.LocationFloat = new DevExpress.Utils.PointFloat(620F, 4F);
            this.xrLabel2.Name = "xrLabel2";
            this.xrLabel2.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.xrLabel2.SizeF = new System.Drawing.SizeF(54F, 23F);
            this.xrLabel2.StylePriority.UseTextAlignment = false;
            this.xrLabel2.Text = "Egz. Nr.";
            this.xrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft;
            // 
            // NumerKopii
            // 
            this.NumerKopii.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold);
            this.NumerKopii.LocationFloat = new DevExpress.Utils.PointFloat(676F, 4F);
            this.NumerKopii.Name = "NumerKopii";
            this.NumerKopii.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.NumerKopii.SizeF = new System.Drawing.SizeF(40F, 23F);
            this.NumerKopii.StylePriority.UseFont = false;
            this.NumerKopii.StylePriority.UseTextAlignment = false;
            this.NumerKopii.Text = "1";
            this.NumerKopii.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter;
            // 
            // xrLabel1
            // 
            this.xrLabel1.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold);
            this.xrLabel1.LocationFloat = new DevExpress.Utils.PointFloat(0F, 70F);
            this.xrLabel1.Name = "xrLabel1";
            this.xrLabel1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.xrLabel1.SizeF = new System.Drawing.SizeF(727F, 25F);
            this.xrLabel1.StylePriority.UseFont = false;
            this.xrLabel1.StylePriority.UseTextAlignment = false;
            this.xrLabel1.Text = "ZAŚWIADCZENIE O PRZYJĘCIU NIEKOMPLETNEGO POJAZDU";
            this.xrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter;
            // 
            // NumerDokumentu
            // 
            this.NumerDokumentu.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold);
            this.NumerDokumentu.LocationFloat = new DevExpress.Utils.PointFloat(0F, 95F);
            this.NumerDokumentu.Name = "NumerDokumentu";
            this.NumerDokumentu.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.NumerDokumentu.SizeF = new System.Drawing.SizeF(727F, 25F);
            this.NumerDokumentu.StylePriority.UseFont = false;
            this.NumerDokumentu.StylePriority.UseTextAlignment = false;
            this.NumerDokumentu.Text = "Nr ......./........./..........";
            this.NumerDokumentu.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter;
            // 
            // DaneFirmy
            // 
            this.DaneFirmy.Font = new System.Drawing.Font("Arial", 9.75F);
            this.DaneFirmy.LocationFloat = new DevExpress.Utils.PointFloat(0F, 125F);
            this.DaneFirmy.Name = "DaneFirmy";
            this.DaneFirmy.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.DaneFirmy.SizeF = new System.Drawing.SizeF(727F, 21F);
            this.DaneFirmy.StylePriority.UseFont = false;
            // 
            // RodzajDzialalnosci
            // 
            this.RodzajDzialalnosci.Font = new System.Drawing.Font("Arial", 9.75F);
            this.RodzajDzialalnosci.LocationFloat = new DevExpress.Utils.PointFloat(0F, 150F);
            this.RodzajDzialalnosci.Multiline = true;
            this.RodzajDzialalnosci.Name = "RodzajDzialalnosci";
            this.RodzajDzialalnosci.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.RodzajDzialalnosci.SizeF = new System.Drawing.SizeF(727F, 21F);
            this.RodzajDzialalnosci.StylePriority.UseFont = false;
            this.RodzajDzialalnosci.StylePriority.UseTextAlignment = false;
            this.RodzajDzialalnosci.Text = "prowadząc stację demontażu pojazdu/punkt zbierania pojazdów w: ";
            this.RodzajDzialalnosci.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // PunktZbierania
            // 
            this.PunktZbierania.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
            this.PunktZbierania.LocationFloat = new DevExpress.Utils.PointFloat(0F, 171F);
            this.PunktZbierania.Name = "PunktZbierania";
            this.PunktZbierania.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.PunktZbierania.SizeF = new System.Drawing.SizeF(727F, 21F);
            this.PunktZbierania.StylePriority.UseFont = false;
            this.PunktZbierania.StylePriority.UseTextAlignment = false;
            this.PunktZbierania.Text = "%PUNKT_ZBIERANIA%";
            this.PunktZbierania.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            // 
            // PunktZbierania_Umowa
            // 
            this.PunktZbierania_Umowa.Font = new System.Drawing.Font("Arial", 9.75F);
            this.PunktZbierania_Umowa.LocationFloat = new DevExpress.Utils.PointFloat(0F, 196F);
            this.PunktZbierania_Umowa.Name = "PunktZbierania_Umowa";
            this.PunktZbierania_Umowa.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.PunktZbierania_Umowa.SizeF = new System.Drawing.SizeF(727F, 23F);
            this.PunktZbierania_Umowa.StylePriority.UseFont = false;
            this.PunktZbierania_Umowa.StylePriority.UseTextAlignment = false;
            this.PunktZbierania_Umowa.Text = "i umowy zawartej z:";
            this.PunktZbierania_Umowa.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // PunktZbierania_Umowa_Komentarz
            // 
            this.PunktZbierania_Umowa_Komentarz.Font = new System.Drawing.Font("Arial", 6.75F);
            this.PunktZbierania_Umowa_Komentarz.LocationFloat = new DevExpress.Utils.PointFloat(0F, 219F);
            this.PunktZbierania_Umowa_Komentarz.Multiline = true;
            this.PunktZbierania_Umowa_Komentarz.Name = "PunktZbierania_Umowa_Komentarz";
            this.PunktZbierania_Umowa_Komentarz.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.PunktZbierania_Umowa_Komentarz.SizeF = new System.Drawing.SizeF(727F, 14F);
            this.PunktZbierania_Umowa_Komentarz.StylePriority.UseFont = false;
            this.PunktZbierania_Umowa_Komentarz.StylePriority.UseTextAlignment = false;
            this.PunktZbierania_Umowa_Komentarz.Text = "(nazwa i adres siedziby przedsiębiorcy oraz numer identyfikacji REGON, z którym została zawarta umowa)";
            this.PunktZbierania_Umowa_Komentarz.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            // 
            // Zezwolenie
            // 
            this.Zezwolenie.Font = new System.Drawing.Font("Arial", 9.75F);
            this.Zezwolenie.LocationFloat = new DevExpress.Utils.PointFloat(0F, 237F);
            this.Zezwolenie.Name = "Zezwolenie";
            this.Zezwolenie.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Zezwolenie.SizeF = new System.Drawing.SizeF(727F, 37F);
            this.Zezwolenie.StylePriority.UseFont = false;
            // 
            // NumerRejestracyjny
            // 
            this.NumerRejestracyjny.Font = new System.Drawing.Font("Arial", 9.75F);
            this.NumerRejestracyjny.LocationFloat = new DevExpress.Utils.PointFloat(0F, 280F);
            this.NumerRejestracyjny.Name = "NumerRejestracyjny";
            this.NumerRejestracyjny.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.NumerRejestracyjny.SizeF = new System.Drawing.SizeF(727F, 23F);
            this.NumerRejestracyjny.StylePriority.UseFont = false;
            // 
            // MarkaPojazdu
            // 
            this.MarkaPojazdu.Font = new System.Drawing.Font("Arial", 9.75F);
            this.MarkaPojazdu.LocationFloat = new DevExpress.Utils.PointFloat(0F, 305F);
            this.MarkaPojazdu.Name = "MarkaPojazdu";
            this.MarkaPojazdu.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.MarkaPojazdu.SizeF = new System.Drawing.SizeF(727F, 23F);
            this.MarkaPojazdu.StylePriority.UseFont = false;
            // 
            // NumerVIN
            // 
            this.NumerVIN.Font = new System.Drawing.Font("Arial", 9.75F);
            this.NumerVIN.LocationFloat = new DevExpress.Utils.PointFloat(0F, 330F);
            this.NumerVIN.Name = "NumerVIN";
            this.NumerVIN.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.NumerVIN.SizeF = new System.Drawing.SizeF(727F, 23F);
            this.NumerVIN.StylePriority.UseFont = false;
            // 
            // MasaPojazdu
            // 
            this.MasaPojazdu.Font = new System.Drawing.Font("Arial", 9.75F);
            this.MasaPojazdu.LocationFloat = new DevExpress.Utils.PointFloat(0F, 355F);
            this.MasaPojazdu.Name = "MasaPojazdu";
            this.MasaPojazdu.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.MasaPojazdu.SizeF = new System.Drawing.SizeF(727F, 23F);
            this.MasaPojazdu.StylePriority.UseFont = false;
            // 
            // ZnakPanstwa
            // 
            this.ZnakPanstwa.Font = new System.Drawing.Font("Arial", 9.75F);
            this.ZnakPanstwa.LocationFloat = new DevExpress.Utils.PointFloat(0F, 380F);
            this.ZnakPanstwa.Name = "ZnakPanstwa";
            this.ZnakPanstwa.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.ZnakPanstwa.SizeF = new System.Drawing.SizeF(727F, 23F);
            this.ZnakPanstwa.StylePriority.UseFont = false;
            // 
            // Wlasciciel
            // 
            this.Wlasciciel.Font = new System.Drawing.Font("Arial", 9.75F);
            this.Wlasciciel.LocationFloat = new DevExpress.Utils.PointFloat(0F, 405F);
            this.Wlasciciel.Name = "Wlasciciel";
            this.Wlasciciel.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Wlasciciel.SizeF = new System.Drawing.SizeF(727F, 23F);
            this.Wlasciciel.StylePriority.UseFont = false;
            // 
            // WlascicielAdres
            // 
            this.WlascicielAdres.Font = new System.Drawing.Font("Arial", 9.75F);
            this.WlascicielAdres.LocationFloat = new DevExpress.Utils.PointFloat(0F, 430F);
            this.WlascicielAdres.Name = "WlascicielAdres";
            this.WlascicielAdres.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.WlascicielAdres.SizeF = new System.Drawing.SizeF(727F, 23F);
            this.WlascicielAdres.StylePriority.UseFont = false;
            // 
            // Upowazniony
            // 
            this.Upowazniony.Font = new System.Drawing.Font("Arial", 9.75F);
            this.Upowazniony.LocationFloat = new DevExpress.Utils.PointFloat(0F, 455F);
            this.Upowazniony.Name = "Upowazniony";
            this.Upowazniony.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Upowazniony.SizeF = new System.Drawing.SizeF(727F, 23F);
            this.Upowazniony.StylePriority.UseFont = false;
            this.Upowazniony.Text = "7. Osoba upoważniona przez właściciela (jeżeli występuje): %WARTOSC%";
            // 
            // UpowaznionyAdres
            // 
            this.UpowaznionyAdres.Font = new System.Drawing.Font("Arial", 9.75F);
            this.UpowaznionyAdres.LocationFloat = new DevExpress.Utils.PointFloat(0F, 480F);
            this.UpowaznionyAdres.Name = "UpowaznionyAdres";
            this.UpowaznionyAdres.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.UpowaznionyAdres.SizeF = new System.Drawing.SizeF(727F, 23F);
            this.UpowaznionyAdres.StylePriority.UseFont = false;
            // 
            // Oswiadczenie
            // 
            this.Oswiadczenie.Font = new System.Drawing.Font("Arial", 9.75F);
            this.Oswiadczenie.LocationFloat = new DevExpress.Utils.PointFloat(0F, 510F);
            this.Oswiadczenie.Name = "Oswiadczenie";
            this.Oswiadczenie.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Oswiadczenie.SizeF = new System.Drawing.SizeF(727F, 64F);
            this.Oswiadczenie.StylePriority.UseFont = false;
            // 
            // Uwagi
            // 
            this.Uwagi.Font = new System.Drawing.Font("Arial", 9.75F);
            this.Uwagi.LocationFloat = new DevExpress.Utils.PointFloat(0F, 580F);
            this.Uwagi.Name = "Uwagi";
            this.Uwagi.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Uwagi.SizeF = new System.Drawing.SizeF(727F, 46F);
            this.Uwagi.StylePriority.UseFont = false;
            // 
            // Miasto
            // 
            this.Miasto.Font = new System.Drawing.Font("Arial", 9.75F);
            this.Miasto.LocationFloat = new DevExpress.Utils.PointFloat(0F, 650F);
            this.Miasto.Name = "Miasto";
            this.Miasto.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Miasto.SizeF = new System.Drawing.SizeF(150F, 23F);
            this.Miasto.StylePriority.UseFont = false;
            this.Miasto.StylePriority.UseTextAlignment = false;
            this.Miasto.Text = "Miasto";
            this.Miasto.TextAlignment = DevExpress.XtraPrinting.TextAlignment.BottomCenter;
            // 
            // DataWystawienia
            // 
            this.DataWystawienia.Font = new System.Drawing.Font("Arial", 9.75F);
            this.DataWystawienia.LocationFloat = new DevExpress.Utils.PointFloat(150F, 650F);
            this.DataWystawienia.Name = "DataWystawienia";
            this.DataWystawienia.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.DataWystawienia.SizeF = new System.Drawing.SizeF(150F, 23F);
            this.DataWystawienia.StylePriority.UseFont = false;
            this.DataWystawienia.StylePriority.UseTextAlignment = false;
            this.DataWystawienia.Text = "DataWystawienia";
            this.DataWystawienia.TextAlignment = DevExpress.XtraPrinting.TextAlignment.BottomCenter;
            // 
            // Wystawiajacy
            // 
            this.Wystawiajacy.Font = new System.Drawing.Font("Arial", 9.75F);
            this.Wystawiajacy.LocationFloat = new DevExpress.Utils.PointFloat(446F, 640F);
            this.Wystawiajacy.Name = "Wystawiajacy";
            this.Wystawiajacy.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.Wystawiajacy.SizeF = new System.Drawing.SizeF(263F, 33F);
            this.Wystawiajacy.StylePriority.UseFont = false;
            this.Wystawiajacy.StylePriority.UseTextAlignment = false;
            this.Wystawiajacy.Text = "Wystawiajacy";
            this.Wystawiajacy.TextAlignment = DevExpress.XtraPrinting.TextAlignment.BottomCenter;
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
            // WydrukPrzyjecieNiekompletnegoPojazdu
            // 
            this.Bands.AddRange(new DevExpress.XtraReports.UI.Band[] {
            this.Detail,
            this.topMarginBand1,
            this.bottomMarginBand1});
            this.DrawGrid = false;
            this.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.Margins = new System.Drawing.Printing.Margins(50, 50, 42, 26);
            this.PageHeight = 1169;
            this.PageWidth = 827;
            this.PaperKind = System.Drawing.Printing.PaperKind.A4;
            this.Version = "10.2";
            ((System.ComponentModel.ISupportInitialize)(this.PieczatkaFirmy)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.DaneFirmy)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.Zezwolenie)).EndInit();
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
            ((System.ComponentModel.ISupportInitialize)(this)).EndInit();

        }

        #endregion
    }
}
