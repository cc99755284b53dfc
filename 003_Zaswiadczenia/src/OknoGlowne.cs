/*
 * Main MDI window of the program: the constructor picks where the licence key comes from, and when
 * the window is first shown it sets demo mode from that key, then opens the database named in the
 * settings or asks the user to create one. The database handlers point the XPO default data layer
 * at a chosen SQLite file and save its path in the application settings, which the status bar
 * shows. Dictionary and list windows are MDI children, one per type, while editors and settings
 * open as modal dialogs. Moduly.TrybDemo is shared state that the issue and company-data handlers
 * read to limit the demo.
 */
using System;
using System.Data.SQLite;

using DevExpress.Xpo;

using System.Windows.Forms;
using DevExpress.XtraRichEdit;
using DevExpress.Xpo.DB;
using DevExpress.XtraEditors;
using DevExpress.Skins;
using DevExpress.LookAndFeel;
using Allemex.KluczLicencyjny;

namespace Zaswiadczenia
{
    public partial class OknoGlowne : DevExpress.XtraBars.Ribbon.RibbonForm
    {
        /// <summary>
        /// Built in the constructor and read in OknoGlowne_Shown, so it is never null by the time
        /// the window is shown.
        /// </summary>
        KluczLicencyjny klucz;
        /// <summary>
        /// Compared with the key's expiry date in OknoGlowne_Shown and appended to the window
        /// title.
        /// </summary>
        DateTime DataPublikacji;

        public OknoGlowne()
        {
            InitializeComponent();

            DataPublikacji = new DateTime(2014, 01, 14);

            // Demo mode is assumed until OknoGlowne_Shown has read the key.
            Moduly.TrybDemo = true; //na czas demonstracyjny
            Moduly.Wersja = "2.0.3.521";
            this.Text += ". Wersja z dnia " + DataPublikacji.ToShortDateString();

            // An empty saved key path means a key file is searched for instead.
            if (Properties.Settings.Default.Licencja_AktywnyKlucz.Length == 0)
            {
                String sciezkaAplikacji = System.IO.Directory.GetCurrentDirectory();
                // The search runs in the process working directory, which is not always the folder
                // of the executable.
                String[] kluczePlikowe = System.IO.Directory.GetFiles(sciezkaAplikacji, "*.dkf");

                String sciezkaDoKlucza = "";

                // With several .dkf files the first one GetFiles returns is used, and the order
                // GetFiles returns is not guaranteed; with none the path stays empty.
                if (kluczePlikowe.GetLength(0) > 0)
                {
                    sciezkaDoKlucza = kluczePlikowe[0];
                }
                klucz = new KluczLicencyjny("allemex_pl_nazwa", "LICENCE_SECRET_PLACEHOLDER", sciezkaDoKlucza);
            }
            else
            {
                klucz = new KluczLicencyjny("allemex_pl_nazwa", "LICENCE_SECRET_PLACEHOLDER", Properties.Settings.Default.Licencja_AktywnyKlucz);
            }
        }

        private void BazyDanych_Otworz_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            using (OpenFileDialog okno = new OpenFileDialog())
            {
                okno.Filter = "Bazy danych (ddb)|*.ddb";

                if (okno.ShowDialog() != DialogResult.OK)
                    return;

                Properties.Settings.Default.PlikBazyDanych = okno.FileName;
                // The old data layer is cleared before the new one is assigned, so the default
                // session moves to the chosen file.
                XpoDefault.DataLayer = null;
                string connStr = SQLiteConnectionProvider.GetConnectionString(Properties.Settings.Default.PlikBazyDanych);
                // DatabaseAndSchema lets XPO create the database file and its tables when they are
                // missing.
                XpoDefault.DataLayer = XpoDefault.GetDataLayer(connStr, AutoCreateOption.DatabaseAndSchema);

                PasekStanu_BazaDanych.Caption = Properties.Settings.Default.PlikBazyDanych;
                // Saving keeps the path for the next start, when OknoGlowne_Shown reads it back.
                Properties.Settings.Default.Save();
            }
        }

        private void BazaDanych_Nowa_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            using (SaveFileDialog okno = new SaveFileDialog())
            {
                okno.Filter = "Bazy danych (ddb)|*.ddb";

                if (okno.ShowDialog() != DialogResult.OK)
                    return;

                Properties.Settings.Default.PlikBazyDanych = okno.FileName;

                XpoDefault.DataLayer = null;
                string connStr = SQLiteConnectionProvider.GetConnectionString(Properties.Settings.Default.PlikBazyDanych);
                XpoDefault.DataLayer = XpoDefault.GetDataLayer(connStr, AutoCreateOption.DatabaseAndSchema);

                Properties.Settings.Default.Save();

                PasekStanu_BazaDanych.Caption = Properties.Settings.Default.PlikBazyDanych;
                // Runs only after the data layer points at the new file, so the waste codes go
                // into that database.
                KodOdpadu.GenerujKodyOdpadow();
            }
        }

        private void OknoGlowne_Shown(object sender, EventArgs e)
        {
            //wersja demonstracyjna?
            if (!klucz.OdczytajKlucz())
            {
                // A key that cannot be read gives demo mode and a title marker.
                Moduly.TrybDemo = true;
                this.Text += " [WERSJA DEMO]";
            }
            else
            {
                // A key that was read but was issued for another application also gives demo mode.
                if (klucz.Aplikacja.Equals("StacjaDemontazu.Zaswiadczenia"))
                {
                    Moduly.TrybDemo = false;
                }
                else
                {
                    Moduly.TrybDemo = true;
                    this.Text += " [WERSJA DEMO]";
                }
            }

            // Both expiry rules can only switch demo mode on, never off. Example: an expiry date
            // earlier than DataPublikacji, or no expiry date at all, turns a valid full key back
            // into demo mode, although the title gets no marker.
            if (!String.IsNullOrEmpty(klucz.DataWygasniecia))
            {
                // Convert.ToDateTime parses the key's expiry text using the current culture.
                if (Convert.ToDateTime(klucz.DataWygasniecia) < DataPublikacji)
                {
                    Moduly.TrybDemo = true;
                }
            }
            else
            {
                Moduly.TrybDemo = true;
            }
            // With a saved database path the waste codes are generated against it; with none the
            // user is prompted at once.
            if (!String.IsNullOrEmpty(Properties.Settings.Default.PlikBazyDanych))
            {
                PasekStanu_BazaDanych.Caption = Properties.Settings.Default.PlikBazyDanych;
                KodOdpadu.GenerujKodyOdpadow();
            }
            else
            {
                // The handler does not use its sender or event arguments, so passing nulls only
                // reuses its dialog and setup.
                BazaDanych_Nowa_ItemClick(null, null);
            }
        }

        private void Slowniki_KatalogOdpadow_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The window is kept to one instance: an open window of this exact type is brought to
            // the front, and a new one is made only if none is found. GetType equality means
            // derived types do not match.
            foreach (DevExpress.XtraEditors.XtraForm ch in this.MdiChildren)
            {
                if (ch.GetType() == typeof(KatalogOdpadow_Okno))
                {
                    ch.Activate();
                    return;
                }
            }
            KatalogOdpadow_Okno nowyChild = new KatalogOdpadow_Okno();
            nowyChild.MdiParent = this;
            nowyChild.Show();
        }

        private void Zaswiadczenia_Nowe_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            #region WERSJA DEMONSTRACYJNA

            // In demo mode the number of stored PrzyjeciePojazdu records is checked before the
            // editor opens; when the collection holds five, the user gets a message and no dialog.
            if (Moduly.TrybDemo)
            {
                using (XPCollection liczba = new XPCollection(typeof(PrzyjeciePojazdu)))
                {
                    if (liczba.Count == 5)
                    {
                        DevExpress.XtraEditors.XtraMessageBox.Show("W wersji demonstracyjnej nie możesz wystawić więcej zaświadczeń!" + "\n" +
                            "Aby zakupić wersję pełną odwiedź naszą stronę:" + "\n" +
                            "http://www.vendor.example.", "Zaświadczenia", MessageBoxButtons.OK, MessageBoxIcon.Information);
                        return;
                    }
                }
            }

            #endregion  WERSJA DEMONSTRACYJNA

            using (PrzyjeciePojazdu_Okno okno = new PrzyjeciePojazdu_Okno())
            {
                if (okno.ShowDialog() == DialogResult.OK)
                {
                    // After a certificate is saved, the first open list window is refreshed so the
                    // new record appears in it.
                    foreach (DevExpress.XtraEditors.XtraForm ch in this.MdiChildren)
                    {
                        if (ch.GetType() == typeof(PrzyjeciePojazdu_Lista_Okno))
                        {
                            ((PrzyjeciePojazdu_Lista_Okno)ch).Odswiez();
                            break;
                        }
                    }
                }
            }
        }

        private void Zaswiadczenia_Lista_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            #region szukanie aktywnego okna

            foreach (DevExpress.XtraEditors.XtraForm ch in this.MdiChildren)
            {
                if (ch.GetType() == typeof(PrzyjeciePojazdu_Lista_Okno))
                {
                    ch.Activate();
                    return;
                }
            }
            #endregion  szukanie aktywnego okna

            PrzyjeciePojazdu_Lista_Okno nowyChild = new PrzyjeciePojazdu_Lista_Okno();
            nowyChild.MdiParent = this;
            nowyChild.Show();
        }

        private void DaneFirmy_Pieczatka_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            #region WERSJA DEMONSTRACYJNA

            // Company data cannot be edited in demo mode.
            if (Moduly.TrybDemo)
            {
                DevExpress.XtraEditors.XtraMessageBox.Show("Opcja niedostępna w wersji demonstracyjnej!" + "\n" +
                                                           "Aby zakupić wersję pełną odwiedź naszą stronę:" + "\n" +
                                                           "http://www.vendor.example.", "Zaświadczenia", MessageBoxButtons.OK, MessageBoxIcon.Information);
                return;
            }

            #endregion  WERSJA DEMONSTRACYJNA

            using (DaneStacji_Okno okno = new DaneStacji_Okno())
            {
                okno.ShowDialog();
            }
        }

        private void Slowniki_KatalogPojazdow_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            foreach (DevExpress.XtraEditors.XtraForm ch in this.MdiChildren)
            {
                if (ch.GetType() == typeof(KatalogPojazdow))
                {
                    ch.Activate();
                    return;
                }
            }
            KatalogPojazdow nowyChild = new KatalogPojazdow();
            nowyChild.MdiParent = this;
            nowyChild.Show();
        }

        private void Ustawienia_Drukarka_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            using (OknoUstawieniaWyborDrukarki okno = new OknoUstawieniaWyborDrukarki())
            {
                okno.ShowDialog();
            }
        }

        private void Slowniki_Notatki_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            foreach (DevExpress.XtraEditors.XtraForm ch in this.MdiChildren)
            {
                if (ch.GetType() == typeof(DomyslnaNotatka_Lista))
                {
                    ch.Activate();
                    return;
                }
            }
            DomyslnaNotatka_Lista nowyChild = new DomyslnaNotatka_Lista();
            nowyChild.MdiParent = this;
            nowyChild.Show();
        }

        private void Pomoc_Mail_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            using (Allemex.Dodatki.OknoBledu okno = new Allemex.Dodatki.OknoBledu())
            {
                okno.Info = true;
                okno.ShowDialog();
            }
        }

        private void Pomoc_Info_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            using (OknoInformacje okno = new OknoInformacje())
            {
                // The key details are passed to the about window only when the program is not in
                // demo mode.
                if (!Moduly.TrybDemo)
                    okno.Klucz = klucz;

                okno.ShowDialog();
            }
        }

        private void PasekStanu_Strona_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Process.Start hands the address to the shell, which opens it in the default browser.
            System.Diagnostics.Process.Start("http://www.vendor.example?aplikacja=zaswiadczenia");
        }

        private void Pomoc_Pomoc_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The help file name is relative, so it is resolved against the working directory.
            System.Windows.Forms.Help.ShowHelp(this, "pomoc.chm", HelpNavigator.Topic, "indeks.html");
        }

        private void Pomoc_Licencja_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The dialog result is ignored, so a key chosen here does not change klucz or demo
            // mode in this window while it stays open.
            using (OknoWyborKlucza okno = new OknoWyborKlucza())
            {
                okno.ShowDialog();
            }
        }
    } // partial
} // namespace
