namespace Zaswiadczenia
{
    partial class DomyslnaNotatka_Lista
    {
        /// <summary>
        /// Wymagana zmienna projektanta.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Wyczyść wszystkie używane zasoby.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Kod generowany przez Projektanta formularzy systemu Windows

        private void InitializeComponent()
        {
            this.Przycisk_Dodaj = new DevExpress.XtraEditors.SimpleButton();
            this.Przycisk_Modyfikuj = new DevExpress.XtraEditors.SimpleButton();
            this.Przycisk_Usun = new DevExpress.XtraEditors.SimpleButton();
            this.Lista = new DevExpress.XtraGrid.GridControl();
            this.WidokListy = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.kolumnaTresc = new DevExpress.XtraGrid.Columns.GridColumn();
            this.PrzyciskAnuluj = new DevExpress.XtraEditors.SimpleButton();
            this.PrzyciskOK = new DevExpress.XtraEditors.SimpleButton();
            this.Dane = new DevExpress.Xpo.XPCollection();
            ((System.ComponentModel.ISupportInitialize)(this.Lista)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.WidokListy)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.Dane)).BeginInit();
            this.SuspendLayout();
            // 
            // Przycisk_Dodaj
            // 
            this.Przycisk_Dodaj.Image = global::Zaswiadczenia.Properties.Resources.contact_b_add_32;
            this.Przycisk_Dodaj.Location = new System.Drawing.Point(6, 6);
            this.Przycisk_Dodaj.Name = "Przycisk_Dodaj";
            this.Przycisk_Dodaj.Size = new System.Drawing.Size(120, 22);
            this.Przycisk_Dodaj.TabIndex = 1;
            this.Przycisk_Dodaj.Text = "Dodaj notatkę";
            this.Przycisk_Dodaj.Click += new System.EventHandler(this.Przycisk_Dodaj_Click);
            // 
            // Przycisk_Modyfikuj
            // 
            this.Przycisk_Modyfikuj.Image = global::Zaswiadczenia.Properties.Resources.contact_b_edit_32;
            this.Przycisk_Modyfikuj.Location = new System.Drawing.Point(132, 6);
            this.Przycisk_Modyfikuj.Name = "Przycisk_Modyfikuj";
            this.Przycisk_Modyfikuj.Size = new System.Drawing.Size(120, 22);
            this.Przycisk_Modyfikuj.TabIndex = 2;
            this.Przycisk_Modyfikuj.Text = "Zmień notatkę";
            this.Przycisk_Modyfikuj.Click += new System.EventHandler(this.Przycisk_Modyfikuj_Click);
            // 
            // Przycisk_Usun
            // 
            this.Przycisk_Usun.Image = global::Zaswiadczenia.Properties.Resources.contact_b_delete_32;
            this.Przycisk_Usun.Location = new System.Drawing.Point(258, 6);
            this.Przycisk_Usun.Name = "Przycisk_Usun";
            this.Przycisk_Usun.Size = new System.Drawing.Size(120, 22);
            this.Przycisk_Usun.TabIndex = 3;
            this.Przycisk_Usun.Text = "Usuń notatkę";
            this.Przycisk_Usun.Click += new System.EventHandler(this.Przycisk_Usun_Click);
            // 
            // Lista
            // 
            this.Lista.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            this.Lista.DataSource = this.Dane;
            this.Lista.Location = new System.Drawing.Point(6, 34);
            this.Lista.MainView = this.WidokListy;
            this.Lista.Name = "Lista";
            this.Lista.Size = new System.Drawing.Size(590, 300);
            this.Lista.TabIndex = 4;
            this.Lista.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { this.WidokListy });
            // 
            // WidokListy
            // 
            this.WidokListy.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] { this.kolumnaTresc });
            this.WidokListy.GridControl = this.Lista;
            this.WidokListy.Name = "WidokListy";
            this.WidokListy.OptionsBehavior.Editable = false;
            this.WidokListy.OptionsView.ShowGroupPanel = false;
            // 
            // kolumnaTresc
            // 
            this.kolumnaTresc.Caption = "Treść";
            this.kolumnaTresc.FieldName = "Tresc";
            this.kolumnaTresc.Name = "kolumnaTresc";
            this.kolumnaTresc.Visible = true;
            this.kolumnaTresc.VisibleIndex = 0;
            // 
            // PrzyciskAnuluj
            // 
            this.PrzyciskAnuluj.Anchor = System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right;
            this.PrzyciskAnuluj.Appearance.ForeColor = System.Drawing.Color.Red;
            this.PrzyciskAnuluj.Appearance.Options.UseForeColor = true;
            this.PrzyciskAnuluj.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.PrzyciskAnuluj.Location = new System.Drawing.Point(404, 340);
            this.PrzyciskAnuluj.Name = "PrzyciskAnuluj";
            this.PrzyciskAnuluj.Size = new System.Drawing.Size(92, 22);
            this.PrzyciskAnuluj.TabIndex = 6;
            this.PrzyciskAnuluj.Text = "Anuluj";
            // 
            // PrzyciskOK
            // 
            this.PrzyciskOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right;
            this.PrzyciskOK.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.PrzyciskOK.Appearance.Options.UseFont = true;
            this.PrzyciskOK.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.PrzyciskOK.Location = new System.Drawing.Point(504, 340);
            this.PrzyciskOK.Name = "PrzyciskOK";
            this.PrzyciskOK.Size = new System.Drawing.Size(92, 22);
            this.PrzyciskOK.TabIndex = 5;
            this.PrzyciskOK.Text = "Wybierz";
            this.PrzyciskOK.Click += new System.EventHandler(this.PrzyciskOK_Click);
            // 
            // Dane
            // 
            this.Dane.ObjectType = typeof(DomyslnaNotatka);
            // 
            // DomyslnaNotatka_Lista
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(602, 368);
            this.Controls.Add(this.Przycisk_Dodaj);
            this.Controls.Add(this.Przycisk_Modyfikuj);
            this.Controls.Add(this.Przycisk_Usun);
            this.Controls.Add(this.Lista);
            this.Controls.Add(this.PrzyciskAnuluj);
            this.Controls.Add(this.PrzyciskOK);
            this.Name = "DomyslnaNotatka_Lista";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Notatki dla zaświadczeń";
            this.Shown += new System.EventHandler(this.DomyslnaNotatka_Lista_Shown);
            ((System.ComponentModel.ISupportInitialize)(this.Lista)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.WidokListy)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.Dane)).EndInit();
            this.ResumeLayout(false);
        }

        #endregion

        private DevExpress.XtraEditors.SimpleButton Przycisk_Dodaj;
        private DevExpress.XtraEditors.SimpleButton Przycisk_Modyfikuj;
        private DevExpress.XtraEditors.SimpleButton Przycisk_Usun;
        private DevExpress.XtraGrid.GridControl Lista;
        private DevExpress.XtraGrid.Views.Grid.GridView WidokListy;
        private DevExpress.XtraGrid.Columns.GridColumn kolumnaTresc;
        private DevExpress.XtraEditors.SimpleButton PrzyciskAnuluj;
        private DevExpress.XtraEditors.SimpleButton PrzyciskOK;
        private DevExpress.Xpo.XPCollection Dane;
    }
}
