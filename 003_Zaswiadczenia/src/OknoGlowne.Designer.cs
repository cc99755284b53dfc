namespace Zaswiadczenia
{
    partial class OknoGlowne
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(OknoGlowne));
            this.ribbon = new DevExpress.XtraBars.Ribbon.RibbonControl();
            this.BazyDanych_Otworz = new DevExpress.XtraBars.BarButtonItem();
            this.BazaDanych_Nowa = new DevExpress.XtraBars.BarButtonItem();
            this.Slowniki_KatalogOdpadow = new DevExpress.XtraBars.BarButtonItem();
            this.Zaswiadczenia_Nowe = new DevExpress.XtraBars.BarButtonItem();
            this.Zaswiadczenia_Lista = new DevExpress.XtraBars.BarButtonItem();
            this.DaneFirmy_Pieczatka = new DevExpress.XtraBars.BarButtonItem();
            this.Slowniki_KatalogPojazdow = new DevExpress.XtraBars.BarButtonItem();
            this.Ustawienia_Drukarka = new DevExpress.XtraBars.BarButtonItem();
            this.Slowniki_Notatki = new DevExpress.XtraBars.BarButtonItem();
            this.Pomoc_Info = new DevExpress.XtraBars.BarButtonItem();
            this.Pomoc_Mail = new DevExpress.XtraBars.BarButtonItem();
            this.Pomoc_Pomoc = new DevExpress.XtraBars.BarButtonItem();
            this.Pomoc_Licencja = new DevExpress.XtraBars.BarButtonItem();
            this.PasekStanu_BazaDanych = new DevExpress.XtraBars.BarStaticItem();
            this.PasekStanu_Strona = new DevExpress.XtraBars.BarStaticItem();
            this.ribbonPage3 = new DevExpress.XtraBars.Ribbon.RibbonPage();
            this.ribbonPageGroup1 = new DevExpress.XtraBars.Ribbon.RibbonPageGroup();
            this.ribbonPageGroup3 = new DevExpress.XtraBars.Ribbon.RibbonPageGroup();
            this.ribbonPageGroup2 = new DevExpress.XtraBars.Ribbon.RibbonPageGroup();
            this.ribbonPageGroup4 = new DevExpress.XtraBars.Ribbon.RibbonPageGroup();
            this.ribbonPageGroup5 = new DevExpress.XtraBars.Ribbon.RibbonPageGroup();
            this.ribbonStatusBar = new DevExpress.XtraBars.Ribbon.RibbonStatusBar();
            ((System.ComponentModel.ISupportInitialize)(this.ribbon)).BeginInit();
            this.SuspendLayout();
            // 
            // ribbon
            // 
            this.ribbon.ApplicationButtonText = null;
            this.ribbon.ApplicationIcon = global::Zaswiadczenia.Properties.Resources.zaklad;
            // 
            // 
            // 
            this.ribbon.ExpandCollapseItem.Id = 0;
            this.ribbon.ExpandCollapseItem.Name = "";
            this.ribbon.ExpandCollapseItem.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithoutText;
            this.ribbon.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.ribbon.ExpandCollapseItem,
            this.BazyDanych_Otworz,
            this.BazaDanych_Nowa,
            this.Slowniki_KatalogOdpadow,
            this.Zaswiadczenia_Nowe,
            this.Zaswiadczenia_Lista,
            this.DaneFirmy_Pieczatka,
            this.Slowniki_KatalogPojazdow,
            this.Ustawienia_Drukarka,
            this.Slowniki_Notatki,
            this.Pomoc_Info,
            this.Pomoc_Mail,
            this.Pomoc_Pomoc,
            this.Pomoc_Licencja,
            this.PasekStanu_BazaDanych,
            this.PasekStanu_Strona});
            this.ribbon.Location = new System.Drawing.Point(0, 0);
            this.ribbon.MaxItemId = 17;
            this.ribbon.Name = "ribbon";
            this.ribbon.Pages.AddRange(new DevExpress.XtraBars.Ribbon.RibbonPage[] {
            this.ribbonPage3});
            this.ribbon.SelectedPage = this.ribbonPage3;
            this.ribbon.Size = new System.Drawing.Size(1075, 143);
            this.ribbon.StatusBar = this.ribbonStatusBar;
            // 
            // BazyDanych_Otworz
            // 
            this.BazyDanych_Otworz.Caption = "Otwórz bazę danych";
            this.BazyDanych_Otworz.Id = 1;
            this.BazyDanych_Otworz.LargeGlyph = global::Zaswiadczenia.Properties.Resources.db_find_32_h;
            this.BazyDanych_Otworz.Name = "BazyDanych_Otworz";
            this.BazyDanych_Otworz.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.BazyDanych_Otworz_ItemClick);
            // 
            // BazaDanych_Nowa
            // 
            this.BazaDanych_Nowa.Caption = "Utwórz nową bazę danych";
            this.BazaDanych_Nowa.Id = 2;
            this.BazaDanych_Nowa.LargeGlyph = global::Zaswiadczenia.Properties.Resources.db_register_32;
            this.BazaDanych_Nowa.Name = "BazaDanych_Nowa";
            this.BazaDanych_Nowa.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.BazaDanych_Nowa_ItemClick);
            // 
            // Slowniki_KatalogOdpadow
            // 
            this.Slowniki_KatalogOdpadow.Caption = "Katalog odpadów";
            this.Slowniki_KatalogOdpadow.Id = 3;
            this.Slowniki_KatalogOdpadow.LargeGlyph = global::Zaswiadczenia.Properties.Resources.thesaurus_orange_32;
            this.Slowniki_KatalogOdpadow.Name = "Slowniki_KatalogOdpadow";
            this.Slowniki_KatalogOdpadow.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.Slowniki_KatalogOdpadow_ItemClick);
            // 
            // Zaswiadczenia_Nowe
            // 
            this.Zaswiadczenia_Nowe.Caption = "Wystaw zaświadczenie";
            this.Zaswiadczenia_Nowe.Id = 4;
            this.Zaswiadczenia_Nowe.LargeGlyph = global::Zaswiadczenia.Properties.Resources.contact_b_add_32;
            this.Zaswiadczenia_Nowe.Name = "Zaswiadczenia_Nowe";
            this.Zaswiadczenia_Nowe.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.Zaswiadczenia_Nowe_ItemClick);
            // 
            // Zaswiadczenia_Lista
            // 
            this.Zaswiadczenia_Lista.Caption = "Lista zaświadczeń";
            this.Zaswiadczenia_Lista.Id = 5;
            this.Zaswiadczenia_Lista.LargeGlyph = global::Zaswiadczenia.Properties.Resources.align_columns_32;
            this.Zaswiadczenia_Lista.Name = "Zaswiadczenia_Lista";
            this.Zaswiadczenia_Lista.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.Zaswiadczenia_Lista_ItemClick);
            // 
            // DaneFirmy_Pieczatka
            // 
            this.DaneFirmy_Pieczatka.Caption = "Ustawienia programu (dane firmy)";
            this.DaneFirmy_Pieczatka.Id = 6;
            this.DaneFirmy_Pieczatka.LargeGlyph = global::Zaswiadczenia.Properties.Resources.pieczatka;
            this.DaneFirmy_Pieczatka.Name = "DaneFirmy_Pieczatka";
            this.DaneFirmy_Pieczatka.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.DaneFirmy_Pieczatka_ItemClick);
            // 
            // Slowniki_KatalogPojazdow
            // 
            this.Slowniki_KatalogPojazdow.Caption = "Katalog pojazdów";
            this.Slowniki_KatalogPojazdow.Id = 7;
            this.Slowniki_KatalogPojazdow.LargeGlyph = global::Zaswiadczenia.Properties.Resources.align_columns_32;
            this.Slowniki_KatalogPojazdow.Name = "Slowniki_KatalogPojazdow";
            this.Slowniki_KatalogPojazdow.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.Slowniki_KatalogPojazdow_ItemClick);
            // 
            // Ustawienia_Drukarka
            // 
            this.Ustawienia_Drukarka.Caption = "Ustawienia drukarki";
            this.Ustawienia_Drukarka.Id = 8;
            this.Ustawienia_Drukarka.LargeGlyph = global::Zaswiadczenia.Properties.Resources.drukuj32;
            this.Ustawienia_Drukarka.Name = "Ustawienia_Drukarka";
            this.Ustawienia_Drukarka.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.Ustawienia_Drukarka_ItemClick);
            // 
            // Slowniki_Notatki
            // 
            this.Slowniki_Notatki.Caption = "Notatki dla zaświadczeń";
            this.Slowniki_Notatki.Id = 9;
            this.Slowniki_Notatki.LargeGlyph = global::Zaswiadczenia.Properties.Resources.align_columns_32;
            this.Slowniki_Notatki.Name = "Slowniki_Notatki";
            this.Slowniki_Notatki.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.Slowniki_Notatki_ItemClick);
            // 
            // Pomoc_Info
            // 
            this.Pomoc_Info.Caption = "O programie";
            this.Pomoc_Info.Id = 10;
            this.Pomoc_Info.LargeGlyph = global::Zaswiadczenia.Properties.Resources.about_32;
            this.Pomoc_Info.Name = "Pomoc_Info";
            this.Pomoc_Info.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.Pomoc_Info_ItemClick);
            // 
            // Pomoc_Mail
            // 
            this.Pomoc_Mail.Caption = "Wyślij do nas pytanie";
            this.Pomoc_Mail.Id = 11;
            this.Pomoc_Mail.LargeGlyph = global::Zaswiadczenia.Properties.Resources.poczta;
            this.Pomoc_Mail.Name = "Pomoc_Mail";
            this.Pomoc_Mail.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.Pomoc_Mail_ItemClick);
            // 
            // Pomoc_Pomoc
            // 
            this.Pomoc_Pomoc.Caption = "Pomoc";
            this.Pomoc_Pomoc.Id = 12;
            this.Pomoc_Pomoc.LargeGlyph = global::Zaswiadczenia.Properties.Resources.help_32;
            this.Pomoc_Pomoc.Name = "Pomoc_Pomoc";
            this.Pomoc_Pomoc.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.Pomoc_Pomoc_ItemClick);
            // 
            // Pomoc_Licencja
            // 
            this.Pomoc_Licencja.Caption = "Licencja";
            this.Pomoc_Licencja.Id = 13;
            this.Pomoc_Licencja.LargeGlyph = global::Zaswiadczenia.Properties.Resources.unlock_32;
            this.Pomoc_Licencja.Name = "Pomoc_Licencja";
            this.Pomoc_Licencja.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.Pomoc_Licencja_ItemClick);
            // 
            // PasekStanu_BazaDanych
            // 
            this.PasekStanu_BazaDanych.Id = 15;
            this.PasekStanu_BazaDanych.Name = "PasekStanu_BazaDanych";
            this.PasekStanu_BazaDanych.TextAlignment = System.Drawing.StringAlignment.Near;
            // 
            // PasekStanu_Strona
            // 
            this.PasekStanu_Strona.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right;
            this.PasekStanu_Strona.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.PasekStanu_Strona.Appearance.Options.UseFont = true;
            this.PasekStanu_Strona.Caption = "http://www.vendor.example";
            this.PasekStanu_Strona.Id = 16;
            this.PasekStanu_Strona.Name = "PasekStanu_Strona";
            this.PasekStanu_Strona.TextAlignment = System.Drawing.StringAlignment.Near;
            this.PasekStanu_Strona.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.PasekStanu_Strona_ItemClick);
            // 
            // ribbonPage3
            // 
            this.ribbonPage3.Groups.AddRange(new DevExpress.XtraBars.Ribbon.RibbonPageGroup[] {
            this.ribbonPageGroup1,
            this.ribbonPageGroup3,
            this.ribbonPageGroup2,
            this.ribbonPageGroup4,
            this.ribbonPageGroup5});
            this.ribbonPage3.Name = "ribbonPage3";
            this.ribbonPage3.Text = "Zaświadczenia";
            // 
            // ribbonPageGroup1
            // 
            this.ribbonPageGroup1.AllowTextClipping = false;
            this.ribbonPageGroup1.ItemLinks.Add(this.BazyDanych_Otworz);
            this.ribbonPageGroup1.ItemLinks.Add(this.BazaDanych_Nowa);
            this.ribbonPageGroup1.Name = "ribbonPageGroup1";
            this.ribbonPageGroup1.Text = "Bazy danych";
            // 
            // ribbonPageGroup3
            // 
            this.ribbonPageGroup3.ItemLinks.Add(this.Zaswiadczenia_Nowe);
            this.ribbonPageGroup3.ItemLinks.Add(this.Zaswiadczenia_Lista);
            this.ribbonPageGroup3.Name = "ribbonPageGroup3";
            this.ribbonPageGroup3.Text = "Dokumenty";
            // 
            // ribbonPageGroup2
            // 
            this.ribbonPageGroup2.AllowTextClipping = false;
            this.ribbonPageGroup2.ItemLinks.Add(this.Slowniki_KatalogOdpadow);
            this.ribbonPageGroup2.ItemLinks.Add(this.Slowniki_KatalogPojazdow);
            this.ribbonPageGroup2.ItemLinks.Add(this.Slowniki_Notatki);
            this.ribbonPageGroup2.Name = "ribbonPageGroup2";
            this.ribbonPageGroup2.Text = "Słowniki";
            // 
            // ribbonPageGroup4
            // 
            this.ribbonPageGroup4.AllowTextClipping = false;
            this.ribbonPageGroup4.ItemLinks.Add(this.DaneFirmy_Pieczatka);
            this.ribbonPageGroup4.ItemLinks.Add(this.Ustawienia_Drukarka);
            this.ribbonPageGroup4.Name = "ribbonPageGroup4";
            this.ribbonPageGroup4.Text = "Ustawienia";
            // 
            // ribbonPageGroup5
            // 
            this.ribbonPageGroup5.AllowTextClipping = false;
            this.ribbonPageGroup5.ItemLinks.Add(this.Pomoc_Info);
            this.ribbonPageGroup5.ItemLinks.Add(this.Pomoc_Mail);
            this.ribbonPageGroup5.ItemLinks.Add(this.Pomoc_Pomoc);
            this.ribbonPageGroup5.ItemLinks.Add(this.Pomoc_Licencja);
            this.ribbonPageGroup5.Name = "ribbonPageGroup5";
            this.ribbonPageGroup5.Text = "Pomoc";
            // 
            // ribbonStatusBar
            // 
            this.ribbonStatusBar.ItemLinks.Add(this.PasekStanu_BazaDanych);
            this.ribbonStatusBar.ItemLinks.Add(this.PasekStanu_Strona);
            this.ribbonStatusBar.Location = new System.Drawing.Point(0, 533);
            this.ribbonStatusBar.Name = "ribbonStatusBar";
            this.ribbonStatusBar.Ribbon = this.ribbon;
            this.ribbonStatusBar.Size = new System.Drawing.Size(1075, 25);
            // 
            // OknoGlowne
            // 
            this.AllowMdiBar = true;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1075, 558);
            this.Controls.Add(this.ribbonStatusBar);
            this.Controls.Add(this.ribbon);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.IsMdiContainer = true;
            this.Name = "OknoGlowne";
            this.Ribbon = this.ribbon;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.StatusBar = this.ribbonStatusBar;
            this.Text = "Zaświadczenia o przyjęciu pojazdów";
            this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
            this.Shown += new System.EventHandler(this.OknoGlowne_Shown);
            ((System.ComponentModel.ISupportInitialize)(this.ribbon)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private DevExpress.XtraBars.Ribbon.RibbonControl ribbon;
        private DevExpress.XtraBars.Ribbon.RibbonPageGroup ribbonPageGroup1;
        private DevExpress.XtraBars.Ribbon.RibbonStatusBar ribbonStatusBar;
        private DevExpress.XtraBars.BarButtonItem BazyDanych_Otworz;
        private DevExpress.XtraBars.BarButtonItem BazaDanych_Nowa;
        private DevExpress.XtraBars.Ribbon.RibbonPageGroup ribbonPageGroup2;
        private DevExpress.XtraBars.BarButtonItem Slowniki_KatalogOdpadow;
        private DevExpress.XtraBars.Ribbon.RibbonPage ribbonPage3;
        private DevExpress.XtraBars.Ribbon.RibbonPageGroup ribbonPageGroup3;
        private DevExpress.XtraBars.BarButtonItem Zaswiadczenia_Nowe;
        private DevExpress.XtraBars.BarButtonItem Zaswiadczenia_Lista;
        private DevExpress.XtraBars.Ribbon.RibbonPageGroup ribbonPageGroup4;
        private DevExpress.XtraBars.BarButtonItem DaneFirmy_Pieczatka;
        private DevExpress.XtraBars.BarButtonItem Slowniki_KatalogPojazdow;
        private DevExpress.XtraBars.BarButtonItem Ustawienia_Drukarka;
        private DevExpress.XtraBars.BarButtonItem Slowniki_Notatki;
        private DevExpress.XtraBars.Ribbon.RibbonPageGroup ribbonPageGroup5;
        private DevExpress.XtraBars.BarButtonItem Pomoc_Info;
        private DevExpress.XtraBars.BarButtonItem Pomoc_Mail;
        private DevExpress.XtraBars.BarButtonItem Pomoc_Pomoc;
        private DevExpress.XtraBars.BarButtonItem Pomoc_Licencja;
        private DevExpress.XtraBars.BarStaticItem PasekStanu_BazaDanych;
        private DevExpress.XtraBars.BarStaticItem PasekStanu_Strona;
    }
}
