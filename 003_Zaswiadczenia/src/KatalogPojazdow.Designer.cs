namespace Zaswiadczenia
{
    partial class KatalogPojazdow
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            Lista = new DevExpress.XtraGrid.GridControl();
            WidokListy = new DevExpress.XtraGrid.Views.Grid.GridView();
            kolumnaMarka = new DevExpress.XtraGrid.Columns.GridColumn();
            kolumnaModel = new DevExpress.XtraGrid.Columns.GridColumn();
            kolumnaTyp = new DevExpress.XtraGrid.Columns.GridColumn();
            kolumnaKategoria = new DevExpress.XtraGrid.Columns.GridColumn();
            kolumnaRok = new DevExpress.XtraGrid.Columns.GridColumn();
            kolumnaMasa = new DevExpress.XtraGrid.Columns.GridColumn();
            PrzyciskAnuluj = new DevExpress.XtraEditors.SimpleButton();
            PrzyciskOK = new DevExpress.XtraEditors.SimpleButton();
            Dane = new DevExpress.Xpo.XPCollection();
            ((System.ComponentModel.ISupportInitialize)Lista).BeginInit();
            ((System.ComponentModel.ISupportInitialize)WidokListy).BeginInit();
            ((System.ComponentModel.ISupportInitialize)Dane).BeginInit();
            SuspendLayout();
            // 
            // Lista
            // 
            Lista.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            Lista.DataSource = Dane;
            Lista.Location = new System.Drawing.Point(6, 6);
            Lista.MainView = WidokListy;
            Lista.Name = "Lista";
            Lista.Size = new System.Drawing.Size(802, 432);
            Lista.TabIndex = 6;
            Lista.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { WidokListy });
            // 
            // WidokListy
            // 
            WidokListy.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] { kolumnaMarka, kolumnaModel, kolumnaTyp, kolumnaKategoria, kolumnaRok, kolumnaMasa });
            WidokListy.GridControl = Lista;
            WidokListy.Name = "WidokListy";
            WidokListy.OptionsBehavior.Editable = false;
            WidokListy.OptionsView.ShowAutoFilterRow = true;
            WidokListy.OptionsView.ShowGroupPanel = false;
            // 
            // kolumnaMarka
            // 
            kolumnaMarka.Caption = "Marka";
            kolumnaMarka.FieldName = "Marka";
            kolumnaMarka.Name = "kolumnaMarka";
            kolumnaMarka.Visible = true;
            kolumnaMarka.VisibleIndex = 0;
            // 
            // kolumnaModel
            // 
            kolumnaModel.Caption = "Model";
            kolumnaModel.FieldName = "Model";
            kolumnaModel.Name = "kolumnaModel";
            kolumnaModel.Visible = true;
            kolumnaModel.VisibleIndex = 1;
            // 
            // kolumnaTyp
            // 
            kolumnaTyp.Caption = "Typ";
            kolumnaTyp.FieldName = "Typ";
            kolumnaTyp.Name = "kolumnaTyp";
            kolumnaTyp.Visible = true;
            kolumnaTyp.VisibleIndex = 2;
            // 
            // kolumnaKategoria
            // 
            kolumnaKategoria.Caption = "Kategoria";
            kolumnaKategoria.FieldName = "Kategoria";
            kolumnaKategoria.Name = "kolumnaKategoria";
            kolumnaKategoria.Visible = true;
            kolumnaKategoria.VisibleIndex = 3;
            // 
            // kolumnaRok
            // 
            kolumnaRok.Caption = "Rok produkcji";
            kolumnaRok.FieldName = "RokProdukcji";
            kolumnaRok.Name = "kolumnaRok";
            kolumnaRok.Visible = true;
            kolumnaRok.VisibleIndex = 4;
            // 
            // kolumnaMasa
            // 
            kolumnaMasa.Caption = "Masa własna";
            kolumnaMasa.FieldName = "MasaWlasna";
            kolumnaMasa.Name = "kolumnaMasa";
            kolumnaMasa.Visible = true;
            kolumnaMasa.VisibleIndex = 5;
            // 
            // PrzyciskAnuluj
            // 
            PrzyciskAnuluj.Anchor = System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right;
            PrzyciskAnuluj.Appearance.ForeColor = System.Drawing.Color.Red;
            PrzyciskAnuluj.Appearance.Options.UseForeColor = true;
            PrzyciskAnuluj.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            PrzyciskAnuluj.Location = new System.Drawing.Point(612, 444);
            PrzyciskAnuluj.Name = "PrzyciskAnuluj";
            PrzyciskAnuluj.Size = new System.Drawing.Size(96, 22);
            PrzyciskAnuluj.TabIndex = 8;
            PrzyciskAnuluj.Text = "Anuluj";
            // 
            // PrzyciskOK
            // 
            PrzyciskOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right;
            PrzyciskOK.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            PrzyciskOK.Appearance.Options.UseFont = true;
            PrzyciskOK.DialogResult = System.Windows.Forms.DialogResult.OK;
            PrzyciskOK.Location = new System.Drawing.Point(712, 444);
            PrzyciskOK.Name = "PrzyciskOK";
            PrzyciskOK.Size = new System.Drawing.Size(96, 22);
            PrzyciskOK.TabIndex = 7;
            PrzyciskOK.Text = "Wybierz";
            PrzyciskOK.Click += PrzyciskOK_Click;
            // 
            // Dane
            // 
            Dane.ObjectType = typeof(DefinicjaPojazdu);
            // 
            // KatalogPojazdow
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(814, 474);
            Controls.Add(Lista);
            Controls.Add(PrzyciskAnuluj);
            Controls.Add(PrzyciskOK);
            Name = "KatalogPojazdow";
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "Katalog pojazdów";
            Shown += KatalogPojazdow_Shown;
            ((System.ComponentModel.ISupportInitialize)Lista).EndInit();
            ((System.ComponentModel.ISupportInitialize)WidokListy).EndInit();
            ((System.ComponentModel.ISupportInitialize)Dane).EndInit();
            ResumeLayout(false);
        }

        #endregion

        private DevExpress.XtraGrid.GridControl Lista;
        private DevExpress.XtraGrid.Views.Grid.GridView WidokListy;
        private DevExpress.XtraGrid.Columns.GridColumn kolumnaMarka;
        private DevExpress.XtraGrid.Columns.GridColumn kolumnaModel;
        private DevExpress.XtraGrid.Columns.GridColumn kolumnaTyp;
        private DevExpress.XtraGrid.Columns.GridColumn kolumnaKategoria;
        private DevExpress.XtraGrid.Columns.GridColumn kolumnaRok;
        private DevExpress.XtraGrid.Columns.GridColumn kolumnaMasa;
        private DevExpress.XtraEditors.SimpleButton PrzyciskAnuluj;
        private DevExpress.XtraEditors.SimpleButton PrzyciskOK;
        private DevExpress.Xpo.XPCollection Dane;
    }
}
