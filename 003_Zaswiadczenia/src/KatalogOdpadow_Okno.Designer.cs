namespace Zaswiadczenia
{
    partial class KatalogOdpadow_Okno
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
            Lista = new DevExpress.XtraGrid.GridControl();
            WidokListy = new DevExpress.XtraGrid.Views.Grid.GridView();
            gridColumn1 = new DevExpress.XtraGrid.Columns.GridColumn();
            gridColumn2 = new DevExpress.XtraGrid.Columns.GridColumn();
            gridColumn3 = new DevExpress.XtraGrid.Columns.GridColumn();
            gridColumn4 = new DevExpress.XtraGrid.Columns.GridColumn();
            layoutControl1 = new DevExpress.XtraLayout.LayoutControl();
            PrzyciskAnuluj = new DevExpress.XtraEditors.SimpleButton();
            PrzyciskOK = new DevExpress.XtraEditors.SimpleButton();
            layoutControlGroup1 = new DevExpress.XtraLayout.LayoutControlGroup();
            Kontener_Pusty = new DevExpress.XtraLayout.EmptySpaceItem();
            layoutControlItem1 = new DevExpress.XtraLayout.LayoutControlItem();
            Kontener_OK = new DevExpress.XtraLayout.LayoutControlItem();
            Kontener_Anuluj = new DevExpress.XtraLayout.LayoutControlItem();
            Dane = new DevExpress.Xpo.XPCollection();
            ((System.ComponentModel.ISupportInitialize)Lista).BeginInit();
            ((System.ComponentModel.ISupportInitialize)WidokListy).BeginInit();
            ((System.ComponentModel.ISupportInitialize)layoutControl1).BeginInit();
            layoutControl1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)layoutControlGroup1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)Kontener_Pusty).BeginInit();
            ((System.ComponentModel.ISupportInitialize)layoutControlItem1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)Kontener_OK).BeginInit();
            ((System.ComponentModel.ISupportInitialize)Kontener_Anuluj).BeginInit();
            ((System.ComponentModel.ISupportInitialize)Dane).BeginInit();
            SuspendLayout();
            // 
            // Lista
            // 
            Lista.DataSource = Dane;
            Lista.Location = new System.Drawing.Point(6, 6);
            Lista.MainView = WidokListy;
            Lista.Name = "Lista";
            Lista.ShowOnlyPredefinedDetails = true;
            Lista.Size = new System.Drawing.Size(802, 436);
            Lista.TabIndex = 6;
            Lista.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { WidokListy });
            // 
            // WidokListy
            // 
            WidokListy.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] { gridColumn1, gridColumn2, gridColumn3, gridColumn4 });
            WidokListy.GridControl = Lista;
            WidokListy.GroupCount = 2;
            WidokListy.GroupFormat = "[#image]{1} {2}";
            WidokListy.Name = "WidokListy";
            WidokListy.OptionsBehavior.Editable = false;
            WidokListy.OptionsView.ShowAutoFilterRow = true;
            WidokListy.OptionsView.ShowGroupPanel = false;
            WidokListy.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] { new DevExpress.XtraGrid.Columns.GridColumnSortInfo(gridColumn1, DevExpress.Data.ColumnSortOrder.Ascending), new DevExpress.XtraGrid.Columns.GridColumnSortInfo(gridColumn2, DevExpress.Data.ColumnSortOrder.Ascending) });
            // 
            // gridColumn1
            // 
            gridColumn1.Caption = "Grupa";
            gridColumn1.FieldName = "PelnaGrupa";
            gridColumn1.Name = "gridColumn1";
            gridColumn1.Visible = true;
            gridColumn1.VisibleIndex = 0;
            // 
            // gridColumn2
            // 
            gridColumn2.Caption = "Podgrupa";
            gridColumn2.FieldName = "PelnaPodGrupa";
            gridColumn2.Name = "gridColumn2";
            gridColumn2.Visible = true;
            gridColumn2.VisibleIndex = 0;
            // 
            // gridColumn3
            // 
            gridColumn3.Caption = "Kod odpadu";
            gridColumn3.FieldName = "Kod";
            gridColumn3.Name = "gridColumn3";
            gridColumn3.Visible = true;
            gridColumn3.VisibleIndex = 0;
            gridColumn3.Width = 131;
            // 
            // gridColumn4
            // 
            gridColumn4.Caption = "Rodzaj odpadu";
            gridColumn4.FieldName = "Opis";
            gridColumn4.Name = "gridColumn4";
            gridColumn4.Visible = true;
            gridColumn4.VisibleIndex = 1;
            gridColumn4.Width = 605;
            // 
            // layoutControl1
            // 
            layoutControl1.Controls.Add(PrzyciskAnuluj);
            layoutControl1.Controls.Add(PrzyciskOK);
            layoutControl1.Controls.Add(Lista);
            layoutControl1.Dock = System.Windows.Forms.DockStyle.Fill;
            layoutControl1.Location = new System.Drawing.Point(0, 0);
            layoutControl1.Name = "layoutControl1";
            layoutControl1.Root = layoutControlGroup1;
            layoutControl1.Size = new System.Drawing.Size(814, 474);
            layoutControl1.TabIndex = 7;
            layoutControl1.Text = "layoutControl1";
            // 
            // PrzyciskAnuluj
            // 
            PrzyciskAnuluj.Appearance.ForeColor = System.Drawing.Color.Red;
            PrzyciskAnuluj.Appearance.Options.UseForeColor = true;
            PrzyciskAnuluj.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            PrzyciskAnuluj.Location = new System.Drawing.Point(612, 446);
            PrzyciskAnuluj.Name = "PrzyciskAnuluj";
            PrzyciskAnuluj.Size = new System.Drawing.Size(96, 22);
            PrzyciskAnuluj.StyleController = layoutControl1;
            PrzyciskAnuluj.TabIndex = 8;
            PrzyciskAnuluj.Text = "Anuluj";
            // 
            // PrzyciskOK
            // 
            PrzyciskOK.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            PrzyciskOK.Appearance.Options.UseFont = true;
            PrzyciskOK.DialogResult = System.Windows.Forms.DialogResult.OK;
            PrzyciskOK.Location = new System.Drawing.Point(712, 446);
            PrzyciskOK.Name = "PrzyciskOK";
            PrzyciskOK.Size = new System.Drawing.Size(96, 22);
            PrzyciskOK.StyleController = layoutControl1;
            PrzyciskOK.TabIndex = 7;
            PrzyciskOK.Text = "Wybierz";
            PrzyciskOK.Click += PrzyciskOK_Click;
            // 
            // layoutControlGroup1
            // 
            layoutControlGroup1.CustomizationFormText = "Root";
            layoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.True;
            layoutControlGroup1.GroupBordersVisible = false;
            layoutControlGroup1.Items.AddRange(new DevExpress.XtraLayout.BaseLayoutItem[] { Kontener_Pusty, layoutControlItem1, Kontener_OK, Kontener_Anuluj });
            layoutControlGroup1.Location = new System.Drawing.Point(0, 0);
            layoutControlGroup1.Name = "Root";
            layoutControlGroup1.Padding = new DevExpress.XtraLayout.Utils.Padding(4, 4, 4, 4);
            layoutControlGroup1.Size = new System.Drawing.Size(814, 474);
            layoutControlGroup1.Spacing = new DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0);
            layoutControlGroup1.Text = "Root";
            layoutControlGroup1.TextVisible = false;
            // 
            // Kontener_Pusty
            // 
            Kontener_Pusty.CustomizationFormText = "Kontener_Pusty";
            Kontener_Pusty.Location = new System.Drawing.Point(0, 440);
            Kontener_Pusty.Name = "Kontener_Pusty";
            Kontener_Pusty.Size = new System.Drawing.Size(606, 26);
            Kontener_Pusty.Text = "Kontener_Pusty";
            Kontener_Pusty.TextSize = new System.Drawing.Size(0, 0);
            // 
            // layoutControlItem1
            // 
            layoutControlItem1.Control = Lista;
            layoutControlItem1.CustomizationFormText = "layoutControlItem1";
            layoutControlItem1.Location = new System.Drawing.Point(0, 0);
            layoutControlItem1.Name = "layoutControlItem1";
            layoutControlItem1.Size = new System.Drawing.Size(806, 440);
            layoutControlItem1.Text = "layoutControlItem1";
            layoutControlItem1.TextSize = new System.Drawing.Size(0, 0);
            layoutControlItem1.TextToControlDistance = 0;
            layoutControlItem1.TextVisible = false;
            // 
            // Kontener_OK
            // 
            Kontener_OK.Control = PrzyciskOK;
            Kontener_OK.CustomizationFormText = "Kontener_OK";
            Kontener_OK.Location = new System.Drawing.Point(706, 440);
            Kontener_OK.MaxSize = new System.Drawing.Size(100, 26);
            Kontener_OK.MinSize = new System.Drawing.Size(100, 26);
            Kontener_OK.Name = "Kontener_OK";
            Kontener_OK.Size = new System.Drawing.Size(100, 26);
            Kontener_OK.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            Kontener_OK.Text = "Kontener_OK";
            Kontener_OK.TextSize = new System.Drawing.Size(0, 0);
            Kontener_OK.TextToControlDistance = 0;
            Kontener_OK.TextVisible = false;
            // 
            // Kontener_Anuluj
            // 
            Kontener_Anuluj.Control = PrzyciskAnuluj;
            Kontener_Anuluj.CustomizationFormText = "Kontener_Anuluj";
            Kontener_Anuluj.Location = new System.Drawing.Point(606, 440);
            Kontener_Anuluj.MaxSize = new System.Drawing.Size(100, 26);
            Kontener_Anuluj.MinSize = new System.Drawing.Size(100, 26);
            Kontener_Anuluj.Name = "Kontener_Anuluj";
            Kontener_Anuluj.Size = new System.Drawing.Size(100, 26);
            Kontener_Anuluj.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom;
            Kontener_Anuluj.Text = "Kontener_Anuluj";
            Kontener_Anuluj.TextSize = new System.Drawing.Size(0, 0);
            Kontener_Anuluj.TextToControlDistance = 0;
            Kontener_Anuluj.TextVisible = false;
            // 
            // Dane
            // 
            Dane.BindingBehavior = DevExpress.Xpo.CollectionBindingBehavior.AllowNone;
            Dane.ObjectType = typeof(KodOdpadu);
            // 
            // KatalogOdpadow_Okno
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(814, 474);
            Controls.Add(layoutControl1);
            Name = "KatalogOdpadow_Okno";
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "Katalog odpadów";
            Shown += KatalogOdpadow_Okno_Shown;
            ((System.ComponentModel.ISupportInitialize)Lista).EndInit();
            ((System.ComponentModel.ISupportInitialize)WidokListy).EndInit();
            ((System.ComponentModel.ISupportInitialize)layoutControl1).EndInit();
            layoutControl1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)layoutControlGroup1).EndInit();
            ((System.ComponentModel.ISupportInitialize)Kontener_Pusty).EndInit();
            ((System.ComponentModel.ISupportInitialize)layoutControlItem1).EndInit();
            ((System.ComponentModel.ISupportInitialize)Kontener_OK).EndInit();
            ((System.ComponentModel.ISupportInitialize)Kontener_Anuluj).EndInit();
            ((System.ComponentModel.ISupportInitialize)Dane).EndInit();
            ResumeLayout(false);

        }

        #endregion

        private DevExpress.XtraGrid.GridControl Lista;
        private DevExpress.XtraGrid.Views.Grid.GridView WidokListy;
        private DevExpress.XtraGrid.Columns.GridColumn gridColumn1;
        private DevExpress.XtraGrid.Columns.GridColumn gridColumn2;
        private DevExpress.XtraGrid.Columns.GridColumn gridColumn3;
        private DevExpress.XtraGrid.Columns.GridColumn gridColumn4;
        private DevExpress.XtraLayout.LayoutControl layoutControl1;
        private DevExpress.XtraLayout.LayoutControlGroup layoutControlGroup1;
        private DevExpress.XtraLayout.EmptySpaceItem Kontener_Pusty;
        private DevExpress.XtraLayout.LayoutControlItem layoutControlItem1;
        private DevExpress.XtraEditors.SimpleButton PrzyciskAnuluj;
        private DevExpress.XtraEditors.SimpleButton PrzyciskOK;
        private DevExpress.XtraLayout.LayoutControlItem Kontener_OK;
        private DevExpress.XtraLayout.LayoutControlItem Kontener_Anuluj;
        private DevExpress.Xpo.XPCollection Dane;
    }
}
