/*
 * Shows a modal picker that lists vehicle category codes with their descriptions in a grid and
 * hands the chosen code back through Kategoria. Otworz builds the list when the form's Shown event
 * fires and binds it to the grid as PozycjaListy rows. A choice is confirmed with the Wybierz
 * button (or Enter, as the accept button) or by double-clicking a row; both paths read the focused
 * row and store its code. A caller shows the form with ShowDialog, tests for DialogResult.OK and
 * then reads Kategoria; Anuluj or Esc closes with Cancel and leaves Kategoria untouched.
 */
using System ;
using System.Collections.Generic ;
using System.ComponentModel ;
using System.Drawing ;
using System.Windows.Forms ;
using DevExpress.Utils ;
using DevExpress.XtraEditors ;

namespace Zaswiadczenia
{
    /// <summary>
    /// Controls are created in InitializeComponent, which the constructor calls before any other
    /// member touches them.
    /// </summary>
    public class WyborKategoriiPojazdu_Okno : DevExpress.XtraEditors.XtraForm
    {
        private System.ComponentModel.IContainer components = null ;
        private DevExpress.XtraEditors.SimpleButton PrzyciskAnuluj ;
        private DevExpress.XtraEditors.SimpleButton PrzyciskOK ;
        private DevExpress.XtraEditors.LabelControl labelControl1 ;
        private DevExpress.XtraGrid.GridControl Lista ;
        private DevExpress.XtraGrid.Views.Grid.GridView WidokListy ;
        private DevExpress.XtraGrid.Columns.GridColumn gridColumn1 ;
        private DevExpress.XtraGrid.Columns.GridColumn gridColumn2 ;
        private DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit repositoryItemMemoEdit1 ;

        /// <summary>
        /// Backing store for the grid's rows; Otworz puts only PozycjaListy items in it, which lets
        /// both selection handlers cast the focused row without checking for other types.
        /// </summary>
        System.Collections.ArrayList lista_kategorii = new System.Collections.ArrayList () ;

        public WyborKategoriiPojazdu_Okno ()
        {
            InitializeComponent () ;
            // Starts empty rather than null; a caller reading it after Cancel gets this value
            // unless it assigned one itself before showing the form.
            this.Kategoria = "";
        }

        /// <summary>
        /// Selected category code; written only by PrzyciskOK_Click and WidokListy_DoubleClick, and
        /// only when the focused row is a data row. Nothing in the form reads it to preselect a
        /// row.
        /// </summary>
        public string Kategoria { get; set; }

        /// <summary>
        /// Fills lista_kategorii with the fixed category table and binds it to the grid. Each group
        /// code (L, M, N, O) comes right before its subcategories, and rows keep this insertion
        /// order until the user sorts by a column. The grid is detached first and rebound at the
        /// end because an ArrayList raises no change notifications, so refilling it while bound
        /// would leave the grid showing stale rows.
        /// </summary>
        private void Otworz ()
        {
            // --------------------------------------------------------- //
            Lista.DataSource = null;
            // Clearing first lets Otworz run more than once without doubling every entry.
            lista_kategorii.Clear();
            // --------------------------------------------------------- //

            lista_kategorii.Add(new PozycjaListy("L", "Pojazdy jednośladowe i trójkołowe"));
            lista_kategorii.Add(new PozycjaListy("L1", "Jednośladowe pojazdy, których prędkość maksymalna nie przekracza 50 km/h a pojemność skokowa silnika nie przekracza 50 cm"));
            lista_kategorii.Add(new PozycjaListy("L2", "Trójkołowe pojazdy, których prędkość maksymalna nie przekracza 50 km/h, a pojemność skokowa silnika nie przekracza 50 cm"));
            lista_kategorii.Add(new PozycjaListy("L3", "Jednośladowe pojazdy nie należące do kategorii L1"));
            lista_kategorii.Add(new PozycjaListy("L3.1", "Jednośladowe pojazdy, których pojemność skokowa silnika przekracza 50 cm ale wynosi nie więcej niż 80 cm"));
            lista_kategorii.Add(new PozycjaListy("L3.2", "Jednośladowe pojazdy, których pojemność skokowa silnika przekracza 80 cm, ale nie przekracza 150 cm"));
            lista_kategorii.Add(new PozycjaListy("L3.3", "Jednośladowe pojazdy, których pojemność skokowa silnika przekracza 150 cm ale nie przekracza 250 cm"));
            lista_kategorii.Add(new PozycjaListy("L3.4", "Jednośladowe pojazdy, których pojemność skokowa silnika przekracza 250 cm, ale nie przekracza 500 cm"));
            lista_kategorii.Add(new PozycjaListy("L3.5", "Jednośladowe pojazdy, których pojemność skokowa silnika przekracza 500 cm"));
            lista_kategorii.Add(new PozycjaListy("L4", "Trójkołowe pojazdy o niesymetrycznym układzie kół względem podłużnej osi pojazdu nie należące do kategorii L2"));
            lista_kategorii.Add(new PozycjaListy("L5", "Trójkołowe pojazdy o symetrycznym układzie kół względem podłużnej osi pojazdu, nie należące do kategorii L2, o dopuszczalnej masie całkowitej maksymalnej nie przekraczającej 1t."));
            lista_kategorii.Add(new PozycjaListy("M", "Pojazdy samochodowe przeznaczone do przewozu osób, oprócz należących do kategorii L"));
            lista_kategorii.Add(new PozycjaListy("M1", "Pojazdy samochodowe przeznaczone do przewozu osób o liczbie miejsc siedzących dla pasażerów nie przekraczającej 8 (zwane dalej samochodami osobowymi)"));
            lista_kategorii.Add(new PozycjaListy("M1.1", "Samochody osobowe o masie całkowitej maksymalnej m <= 1020kg"));
            lista_kategorii.Add(new PozycjaListy("M1.2", "Samochody osobowe o masie całkowitej maksymalnej 1020kg < m <= 1250kg"));
            lista_kategorii.Add(new PozycjaListy("M1.3", "Samochody osobowe o masie całkowitej maksymalnej 1250kg < m <= 1470kg"));
            lista_kategorii.Add(new PozycjaListy("M1.4", "Samochody osobowe o masie całkowitej maksymalnej 1470kg < m <= 1700kg"));
            lista_kategorii.Add(new PozycjaListy("M1.5", "Samochody osobowe o masie całkowitej maksymalnej 1700kg < m <= 1930kg"));
            lista_kategorii.Add(new PozycjaListy("M1.6", "Samochody osobowe o masie całkowitej maksymalnej 1930kg < m <= 2150kg"));
            lista_kategorii.Add(new PozycjaListy("M1.7", "Samochody osobowe o masie całkowitej maksymalnej m > 2150kg"));
            lista_kategorii.Add(new PozycjaListy("M2", "Autobusy przeznaczone do przewozu osób o liczbie miejsc siedzących dla pasażerów przekraczającej 8 i o masie całkowitej maksymalnej nie większej niż 5t"));
            lista_kategorii.Add(new PozycjaListy("M2(0)", "Mikrobusy mające nie więcej niż 17 miejsc siedzących łącznie z kierowcą"));
            lista_kategorii.Add(new PozycjaListy("M2(I)", "Autobusy miejskie o masie całkowitej maksymalnej < 5t"));
            lista_kategorii.Add(new PozycjaListy("M2(II)", "Autobusy międzymiastowe o masie całkowitej maksymalnej < 5t"));
            lista_kategorii.Add(new PozycjaListy("M2(III)", "Autobusy turystyczne o masie całkowitej maksymalnej < 5t"));
            lista_kategorii.Add(new PozycjaListy("M3", "Autobusy przeznaczone do przewozu osób o liczbie miejsc siedzących dla pasażerów przekraczającej 8 i o masie całkowitej maksymalnej większej niż 5t"));
            lista_kategorii.Add(new PozycjaListy("M3(I)", "Autobusy miejskie o masie całkowitej maksymalnej > 5t"));
            lista_kategorii.Add(new PozycjaListy("M3(II)", "Autobusy międzymiastowe o masie całkowitej maksymalnej > 5t"));
            lista_kategorii.Add(new PozycjaListy("M3(III)", "Autobusy turystyczne o masie całkowitej maksymalnej > 5t"));
            lista_kategorii.Add(new PozycjaListy("N", "Pojazdy samochodowe ciężarowe w tym ciągniki siodłowe (2)i zespoły pojazdów przeznaczone do przewozu ładunków; prócz należących do kategorii L; kategoria pojazdów samochodowych oznaczona symbolem N dotyczy również samochodów specjalizowanych i specjalnych"));
            lista_kategorii.Add(new PozycjaListy("N1", "Pojazdy samochodowe ciężarowe o masie całkowitej maksymalnej nie większej niż 3.5t"));
            lista_kategorii.Add(new PozycjaListy("N1(I)", "Pojazdy samochodowe ciężarowe o masie całkowitej maksymalnej nie większej niż 1,6 t"));
            lista_kategorii.Add(new PozycjaListy("N1(II)", "Pojazdy samochodowe ciężarowe o masie całkowitej maksymalnej 1,6 t < m <= 2,5 t"));
            lista_kategorii.Add(new PozycjaListy("N1(III)", "Pojazdy samochodowe ciężarowe o masie całkowitej maksymalnej 2.5 t < m <= 3.5 t"));
            lista_kategorii.Add(new PozycjaListy("N2", "Pojazdy samochodowe ciężarowe o masie całkowitej maksymalnej większej niż 3,5t ale nie przekraczającej 12t"));
            lista_kategorii.Add(new PozycjaListy("N2(IV)", "Pojazdy samochodowe ciężarowe o masie całkowitej maksymalnej nie większej niż 6t"));
            lista_kategorii.Add(new PozycjaListy("N2(V)", "Pojazdy samochodowe ciężarowe dwuosiowe o masie całkowitej maksymalnej większej niż 6t i obciążeniu osi nie przekraczającym 6t"));
            lista_kategorii.Add(new PozycjaListy("N2(VI)", "Pojazdy samochodowe ciężarowe 3-osiowe o masie całkowitej maksymalnej większej niż 6t"));
            lista_kategorii.Add(new PozycjaListy("N2(VII)", "Pojazdy samochodowe ciężarowe dwuosiowe o masie całkowitej maksymalnej większej niż 6t i obciążeniu osi przekraczającym 6t"));
            lista_kategorii.Add(new PozycjaListy("N3", "Pojazdy samochodowe ciężarowe o masie całkowitej maksymalnej większej niż 12 t"));
            lista_kategorii.Add(new PozycjaListy("N3(VI)", "Pojazdy samochodowe ciężarowe o masie całkowitej maksymalnej 12 t < m <= 24 t, obciążenie osi nie przekracza 6t"));
            lista_kategorii.Add(new PozycjaListy("N3(VIII)", "Pojazdy samochodowe ciężarowe o masie całkowitej maksymalnej < 24 t, obciążenie osi większe jak 6 t, ale nie przekracza 8 "));
            lista_kategorii.Add(new PozycjaListy("N3(IX)", "Dwuosiowe pojazdy samochodowe ciężarowe o masie całkowitej maksymalnej 12 t < m <= 16 t; obciążenie osi większe niż 8 t, ale nie przekracza 10 t"));
            lista_kategorii.Add(new PozycjaListy("N3(X)", "Trzyosiowe pojazdy samochodowe ciężarowe o masie całkowitej maksymalnej większej niż 24 t: obciążenie osi większe niż 8 t, ale nie przekracza 10 t"));
            lista_kategorii.Add(new PozycjaListy("N3(XI)", "Pojazdy samochodowe ciężarowe o masie całkowitej maksymalnej 24 t < m < 52 t"));
            lista_kategorii.Add(new PozycjaListy("N3(XII)", "Pojazdy samochodowe ciężarowe o masie całkowitej maksymalnej > 52 t"));
            lista_kategorii.Add(new PozycjaListy("O", "Przyczepy i naczepy (3)"));
            lista_kategorii.Add(new PozycjaListy("O1", "Przyczepy jednoosiowe, których masa całkowita maksymalna nie przekracza 0.75 t"));
            // The code is stored exactly as written, with the space and parentheses, and that full
            // text is what ends up in Kategoria when this row is picked.
            lista_kategorii.Add(new PozycjaListy("O2 (ABC)", "Przyczepy i naczepy (z wyjątkiem kategorii O1), których masa całkowita maksymalna nie przekracza 3,5t (4)"));
            lista_kategorii.Add(new PozycjaListy("O3 (ABC)", "Przyczepy i naczepy, których masa całkowita maksymalna jest większa niż 3,5t. ale nie przekracza 10t (4)"));
            lista_kategorii.Add(new PozycjaListy("O4 (ABC)", "Przyczepy i naczepy, których masa całkowita maksymalna przekracza 10 t (4)"));
            // --------------------------------------------------------- //
            Lista.DataSource = lista_kategorii;
            // --------------------------------------------------------- //
        }

        // ============================================================================================================================ //

        private void WyborKategoriiPojazdu_Okno_Shown ( object sender , EventArgs e )
        {
            // Loading here fills the grid once the form is on screen; until then the grid has no
            // data source.
            Otworz () ;
        }

        /// <summary>
        /// Runs before the form applies the button's DialogResult of OK. A data row may be missing
        /// from focus when the grid is empty, the filter hides every row, or the auto-filter row
        /// has focus. In that case DialogResult is set to None, which cancels the close, so the
        /// dialog stays open behind the message box.
        /// </summary>
        private void PrzyciskOK_Click ( object sender , EventArgs e )
        {
            if ( ! WidokListy.IsDataRow ( WidokListy.FocusedRowHandle ) )
            {
                // None is what keeps ShowDialog from returning OK with no category chosen.
                this.DialogResult = System.Windows.Forms.DialogResult.None ;
                DevExpress.XtraEditors.XtraMessageBox.Show (
                    "Nie wybrano kategorii pojazdu!" ,
                    "Kategorie pojazdów" ,
                    MessageBoxButtons.OK ,
                    MessageBoxIcon.Hand
                ) ;
                return ;
            }
            // Otherwise the close goes ahead with OK and Kategoria holds the focused row's code,
            // e.g. "M1.3" when that row has focus.
            this.Kategoria = ( WidokListy.GetRow ( WidokListy.FocusedRowHandle ) as PozycjaListy ).Kategoria ;
        }

        /// <summary>
        /// Double-click on the grid view confirms the focused row directly, without the button.
        /// </summary>
        private void WidokListy_DoubleClick ( object sender , EventArgs e )
        {
            // A double-click while the auto-filter row or no data row has focus is ignored: the
            // dialog stays open and no message is shown.
            if ( ! WidokListy.IsDataRow ( WidokListy.FocusedRowHandle ) ) return ;
            this.Kategoria = ( WidokListy.GetRow ( WidokListy.FocusedRowHandle ) as PozycjaListy ).Kategoria ;
            // Matches the button path, so the caller sees the same DialogResult whichever way the
            // row was chosen.
            this.DialogResult = System.Windows.Forms.DialogResult.OK ;
            Close () ;
        }

        // ============================================================================================================================ //

        protected override void Dispose ( bool disposing )
        {
            // components is disposed only when it exists and the call comes from Dispose() rather
            // than a finalizer; the base call below runs in both cases.
            if ( disposing && ( components != null ) )
            {
                components.Dispose () ;
            }
            base.Dispose ( disposing ) ;
        }

        /// <summary>
        /// Creates the controls and sets their layout, grid options and event hooks.
        /// </summary>
        private void InitializeComponent ()
        {
            this.PrzyciskAnuluj = new DevExpress.XtraEditors.SimpleButton();
            this.PrzyciskOK = new DevExpress.XtraEditors.SimpleButton();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.Lista = new DevExpress.XtraGrid.GridControl();
            this.WidokListy = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.gridColumn1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.gridColumn2 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.repositoryItemMemoEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit();
            ((System.ComponentModel.ISupportInitialize)(this.Lista)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.WidokListy)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemMemoEdit1)).BeginInit();
            // The grid's BeginInit calls and SuspendLayout hold off initialization and layout
            // while properties are set. The EndInit calls and ResumeLayout at the end let the grid
            // and form settle once on the final configuration instead of after each assignment.
            this.SuspendLayout();
            // 
            // PrzyciskAnuluj
            // 
            this.PrzyciskAnuluj.Appearance.ForeColor = System.Drawing.Color.Red;
            this.PrzyciskAnuluj.Appearance.Options.UseForeColor = true;
            // Clicking Anuluj closes the modal dialog with Cancel without any handler.
            this.PrzyciskAnuluj.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.PrzyciskAnuluj.Location = new System.Drawing.Point(430, 306);
            this.PrzyciskAnuluj.Name = "PrzyciskAnuluj";
            this.PrzyciskAnuluj.Size = new System.Drawing.Size(94, 22);
            this.PrzyciskAnuluj.TabIndex = 7;
            this.PrzyciskAnuluj.Text = "Anuluj";
            // 
            // PrzyciskOK
            // 
            this.PrzyciskOK.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.PrzyciskOK.Appearance.Options.UseFont = true;
            // Closes the dialog with OK on its own; PrzyciskOK_Click can veto this by resetting
            // DialogResult.
            this.PrzyciskOK.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.PrzyciskOK.Location = new System.Drawing.Point(530, 306);
            this.PrzyciskOK.Name = "PrzyciskOK";
            this.PrzyciskOK.Size = new System.Drawing.Size(94, 22);
            this.PrzyciskOK.TabIndex = 6;
            this.PrzyciskOK.Text = "Wybierz";
            this.PrzyciskOK.Click += new System.EventHandler(this.PrzyciskOK_Click);
            // 
            // labelControl1
            // 
            this.labelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.labelControl1.LineVisible = true;
            this.labelControl1.Location = new System.Drawing.Point(12, 287);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(612, 13);
            this.labelControl1.TabIndex = 8;
            // 
            // Lista
            // 
            this.Lista.Location = new System.Drawing.Point(12, 12);
            this.Lista.MainView = this.WidokListy;
            this.Lista.Name = "Lista";
            this.Lista.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.repositoryItemMemoEdit1});
            this.Lista.Size = new System.Drawing.Size(612, 269);
            this.Lista.TabIndex = 9;
            this.Lista.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.WidokListy});
            // 
            // WidokListy
            // 
            this.WidokListy.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.gridColumn1,
            this.gridColumn2});
            this.WidokListy.GridControl = this.Lista;
            this.WidokListy.Name = "WidokListy";
            // Read-only cells open no in-place editor, so clicks only move focus and a
            // double-click reaches WidokListy_DoubleClick.
            this.WidokListy.OptionsBehavior.Editable = false;
            this.WidokListy.OptionsCustomization.AllowGroup = false;
            this.WidokListy.OptionsView.ColumnAutoWidth = false;
            // Together with the memo editor on the Opis column, this wraps long descriptions and
            // makes each row as tall as its text needs.
            this.WidokListy.OptionsView.RowAutoHeight = true;
            // Adds a filter row above the data; it can take focus but is not a data row, which is
            // why both selection handlers test IsDataRow.
            this.WidokListy.OptionsView.ShowAutoFilterRow = true;
            this.WidokListy.OptionsView.ShowGroupPanel = false;
            this.WidokListy.DoubleClick += new System.EventHandler(this.WidokListy_DoubleClick);
            // 
            // gridColumn1
            // 
            this.gridColumn1.Caption = "Kategoria";
            // Must match the PozycjaListy property name, since the grid looks the value up by this
            // name; the same holds for Opis below.
            this.gridColumn1.FieldName = "Kategoria";
            this.gridColumn1.Name = "gridColumn1";
            this.gridColumn1.Visible = true;
            this.gridColumn1.VisibleIndex = 0;
            this.gridColumn1.Width = 84;
            // 
            // gridColumn2
            // 
            this.gridColumn2.Caption = "Opis";
            // The memo editor shows Opis as multi-line text instead of one clipped line.
            this.gridColumn2.ColumnEdit = this.repositoryItemMemoEdit1;
            this.gridColumn2.FieldName = "Opis";
            this.gridColumn2.Name = "gridColumn2";
            this.gridColumn2.Visible = true;
            this.gridColumn2.VisibleIndex = 1;
            // Widths are fixed because ColumnAutoWidth is off: 84 + 490 = 574 of the grid's 612.
            this.gridColumn2.Width = 490;
            // 
            // repositoryItemMemoEdit1
            // 
            this.repositoryItemMemoEdit1.Name = "repositoryItemMemoEdit1";
            // 
            // WyborKategoriiPojazdu_Okno
            // 
            this.AcceptButton = this.PrzyciskOK;
            // Positions and sizes above were set for a 6x13 font; with AutoScaleMode.Font the form
            // rescales them when the system font differs.
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            // Esc triggers Anuluj, just as Enter triggers Wybierz through AcceptButton.
            this.CancelButton = this.PrzyciskAnuluj;
            this.ClientSize = new System.Drawing.Size(636, 340);
            this.Controls.Add(this.Lista);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.PrzyciskAnuluj);
            this.Controls.Add(this.PrzyciskOK);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "WyborKategoriiPojazdu_Okno";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Kategoria pojazdu";
            // Hooks the handler that calls Otworz; without it the grid would stay empty.
            this.Shown += new System.EventHandler(this.WyborKategoriiPojazdu_Okno_Shown);
            ((System.ComponentModel.ISupportInitialize)(this.Lista)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.WidokListy)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemMemoEdit1)).EndInit();
            this.ResumeLayout(false);
        }

        // ============================================================================================================================ //

        private class PozycjaListy
        {
            /// <summary>
            /// One grid row, a category code and its description, exposed as public properties so
            /// the grid can bind them by name.
            /// </summary>
            public PozycjaListy ( string _Kategoria , string _Opis )
            {
                this.Kategoria = _Kategoria ;
                this.Opis = _Opis ;
            }

            public string Kategoria { get; set; }
            public string Opis { get; set; }
        }
    }
}
