/*
 * Shows the waste-code catalogue (KodOdpadu objects loaded through the designer's XPCollection) in
 * a read-only grid grouped by group and subgroup, and lets the caller read the chosen code. Used
 * as a modal dialog, the "Wybierz" button closes it with DialogResult.OK only when a data row is
 * focused, and the caller then reads KodOdpadu. Opened as an MDI child, the buttons are hidden.
 */
using System;
using System.Resources;
using System.Windows.Forms;


#region XTRA

using DevExpress.Data.Filtering;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.DXErrorProvider;
using DevExpress.XtraEditors.Mask;
using DevExpress.XtraEditors.ViewInfo;

using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Filter;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;

using DevExpress.XtraPrinting;
using DevExpress.XtraPrinting.Drawing;
using DevExpress.XtraPrinting.Preview;
using DevExpress.XtraPrinting.Export;

using DevExpress.XtraReports.UI;
using DevExpress.XtraReports.Parameters;

using DevExpress.XtraRichEdit;
using DevExpress.XtraRichEdit.API.Native;

using DevExpress.Xpo;
using DevExpress.Xpo.DB;
using DevExpress.Xpo.DB.Exceptions;

#endregion


namespace Zaswiadczenia
{
    public partial class KatalogOdpadow_Okno : DevExpress.XtraEditors.XtraForm
    {
        public KatalogOdpadow_Okno()
        {
            InitializeComponent();
        }


        public KodOdpadu KodOdpadu
        {
            get
            {
                // The view groups on two columns, so a focused group header is not a data row and
                // yields null rather than a failed cast.
                if (! WidokListy.IsDataRow(WidokListy.FocusedRowHandle))
                {
                    return null;
                }
                else return (KodOdpadu)WidokListy.GetRow(WidokListy.FocusedRowHandle);
            }
        }

        private void KatalogOdpadow_Okno_Shown(object sender, EventArgs e)
        {
            // An MDI child has no dialog result to return, so the OK and Cancel containers are
            // removed.
            if (IsMdiChild)
            {
                Kontener_Pusty.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never;
                Kontener_Anuluj.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never;
                Kontener_OK.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never;

            }

        }

        private void PrzyciskOK_Click(object sender, EventArgs e)
        {
            if (!WidokListy.IsDataRow(WidokListy.FocusedRowHandle))
            {
                XtraMessageBox.Show("Nie wybrano kodu odpadu", "Katalog odpadów", MessageBoxButtons.OK, MessageBoxIcon.Hand);
                // The button's designer DialogResult is OK; resetting it to None stops the dialog
                // from closing.
                DialogResult = DialogResult.None;
                return;
            }
        }



    }
}
