/*
 * Prints a grid control as a list report, in portrait or landscape, on the printer named in the
 * application settings. Each method builds a new report and places a WinControlContainer holding
 * the grid in its Detail band. It then fills the title and stamp labels, adds a watermark in demo
 * mode, and either opens a preview or prints directly. Any exception is caught and shown to the
 * user: the portrait method uses a message box and the landscape method uses an error window.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid;
using DevExpress.XtraReports.UI;
using Allemex.Wydruki;

namespace Zaswiadczenia
{
    public class Drukowanie
    {
        #region DRUKOWANIE LISTY ZESTAWIENIA

        public static void DrukujListe(bool podglad, GridControl Lista, string TytylWydruku, string pieczatka)
        {

            try
            {
                var wydrukodbiorcy = new WydrukListyUniwersalny();
                wydrukodbiorcy.PrinterName = Properties.Settings.Default.NazwaDrukarki;


                var l = new WinControlContainer();
                wydrukodbiorcy.PieczatkaFirmy.Text = pieczatka;
                wydrukodbiorcy.TytulWydruku.Text = TytylWydruku;

                wydrukodbiorcy.Detail.Controls.AddRange(new XRControl[] {l});

                l.DrawMethod = WinControlDrawMethod.Screenshot;
                l.Location = new Point(0, 10);
                l.Name = "winControlContainer1";
                l.PrintMode = WinControlPrintMode.AsBricks;
                l.Size = new Size(726, 150);
                // The grid itself is attached last; the report draws it from a screenshot and
                // prints it as bricks inside a 726 by 150 area.
                l.WinControl = Lista;

                // Demo mode only adds the watermark text, and printing goes ahead as usual.
                if (Moduly.TrybDemo)
                {
                    wydrukodbiorcy.Watermark.Text = "WERSJA DEMONSTRACYJNA";
                }

                // When podglad is true the report opens in a preview window; otherwise it goes
                // straight to the printer.
                if (podglad)
                {
                    wydrukodbiorcy.ShowPreview();
                }
                else
                {
                    wydrukodbiorcy.Print();
                }
            }
            catch (Exception Blad)
            {
                // Only the exception message is shown here; the stack trace is dropped.
                XtraMessageBox.Show("Błąd poczas drukowania: " + Blad.Message, "Wydruk",MessageBoxButtons.OK,MessageBoxIcon.Error);
            }

        }
        #endregion

        /// <summary>
        /// Takes the same steps as DrukujListe, but uses the landscape report type and reports
        /// errors through an error window.
        /// </summary>
        public static void DrukujListe_Poziomo(bool podglad, GridControl Lista, string TytylWydruku, string pieczatka)
        {

            try
            {
                var wydrukodbiorcy = new WydrukListyUniwersalnyPoziomy();
                wydrukodbiorcy.PrinterName = Properties.Settings.Default.NazwaDrukarki;


                var l = new WinControlContainer();
                wydrukodbiorcy.PieczatkaFirmy.Text = pieczatka;
                wydrukodbiorcy.TytulWydruku.Text = TytylWydruku;

                wydrukodbiorcy.Detail.Controls.AddRange(new XRControl[] { l });

                l.DrawMethod = WinControlDrawMethod.Screenshot;
                l.Location = new Point(0, 10);
                l.Name = "winControlContainer1";
                l.PrintMode = WinControlPrintMode.AsBricks;
                l.Size = new Size(726, 150);
                l.WinControl = Lista;

                if (Moduly.TrybDemo)
                {
                    wydrukodbiorcy.Watermark.Text = "WERSJA DEMONSTRACYJNA";
                }

                if (podglad)
                {
                    wydrukodbiorcy.ShowPreview();
                }
                else
                {
                    wydrukodbiorcy.Print();
                }
            }
            catch (Exception Blad)
            {
                // The error window gets both the message and the stack trace, and the using block
                // disposes it once the modal dialog closes.
                using (var okno = new Allemex.Dodatki.OknoBledu())
                {
                    okno.Blad = Blad.Message;
                    okno.Klasa = "Klasa: Drukowanie.DrukujListe_Poziomo*()";
                    okno.OpisBledu = Blad.StackTrace;
                    okno.ShowDialog();
                }
            }
        }
    }
}
