/*
 * Starts the Windows Forms application by setting a Polish UI culture and DevExpress skins, then
 * pointing the default XPO data layer at the SQLite file named in settings, or clearing it, before
 * the main window opens.
 */
using System;
using System.Windows.Forms;
using DevExpress.Skins;
using DevExpress.UserSkins;
using DevExpress.Xpo;
using System.Threading;
using System.Globalization;
using DevExpress.Xpo.DB;

namespace Zaswiadczenia
{
    static class Program
    {
        /// <summary>
        /// Główny punkt wejścia dla aplikacji.
        /// </summary>
        [STAThread]
        static void Main()
        {
            // Set before any form exists, so forms created later use it.
            Thread.CurrentThread.CurrentUICulture = new CultureInfo("pl-PL");

            BonusSkins.Register();
            DevExpress.Skins.SkinManager.EnableMdiFormSkins();
            DevExpress.Skins.SkinManager.EnableFormSkins();
            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);
            if (!String.IsNullOrEmpty(Zaswiadczenia.Properties.Settings.Default.PlikBazyDanych))
            {
                var connectionString = SQLiteConnectionProvider.GetConnectionString(Zaswiadczenia.Properties.Settings.Default.PlikBazyDanych);
                // DatabaseAndSchema lets XPO create the database and its tables when they are
                // missing.
                XpoDefault.DataLayer = DevExpress.Xpo.XpoDefault.GetDataLayer(connectionString, AutoCreateOption.DatabaseAndSchema);
            }
            else 
            {
                // With no file configured, the main window runs without a data layer.
                XpoDefault.DataLayer = null;
            }
            // Blocks until the main window closes.
            Application.Run(new OknoGlowne());
        }
    }
}
