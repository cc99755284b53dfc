namespace Zaswiadczenia
{
    partial class OknoWyborKlucza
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
            this.groupControl1 = new DevExpress.XtraEditors.GroupControl();
            this.sciezka = new DevExpress.XtraEditors.TextEdit();
            this.PrzyciskWybierz = new DevExpress.XtraEditors.SimpleButton();
            this.informacja = new DevExpress.XtraEditors.LabelControl();
            this.PrzyciskAnuluj = new DevExpress.XtraEditors.SimpleButton();
            this.PrzyciskOK = new DevExpress.XtraEditors.SimpleButton();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl1)).BeginInit();
            this.groupControl1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.sciezka.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // groupControl1
            // 
            this.groupControl1.Controls.Add(this.sciezka);
            this.groupControl1.Controls.Add(this.PrzyciskWybierz);
            this.groupControl1.Controls.Add(this.informacja);
            this.groupControl1.Location = new System.Drawing.Point(12, 12);
            this.groupControl1.Name = "groupControl1";
            this.groupControl1.Size = new System.Drawing.Size(478, 80);
            this.groupControl1.TabIndex = 0;
            this.groupControl1.Text = "Plik klucza licencyjnego";
            // 
            // sciezka
            // 
            this.sciezka.Location = new System.Drawing.Point(8, 28);
            this.sciezka.Name = "sciezka";
            this.sciezka.Size = new System.Drawing.Size(420, 20);
            this.sciezka.TabIndex = 1;
            // 
            // PrzyciskWybierz
            // 
            this.PrzyciskWybierz.Location = new System.Drawing.Point(434, 27);
            this.PrzyciskWybierz.Name = "PrzyciskWybierz";
            this.PrzyciskWybierz.Size = new System.Drawing.Size(36, 22);
            this.PrzyciskWybierz.TabIndex = 2;
            this.PrzyciskWybierz.Text = "...";
            this.PrzyciskWybierz.Click += new System.EventHandler(this.PrzyciskWybierz_Click);
            // 
            // informacja
            // 
            this.informacja.Location = new System.Drawing.Point(8, 56);
            this.informacja.Name = "informacja";
            this.informacja.Text = "Klucz zostanie odczytany przy następnym uruchomieniu programu.";
            // 
            // PrzyciskAnuluj
            // 
            this.PrzyciskAnuluj.Appearance.ForeColor = System.Drawing.Color.Red;
            this.PrzyciskAnuluj.Appearance.Options.UseForeColor = true;
            this.PrzyciskAnuluj.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.PrzyciskAnuluj.Location = new System.Drawing.Point(298, 104);
            this.PrzyciskAnuluj.Name = "PrzyciskAnuluj";
            this.PrzyciskAnuluj.Size = new System.Drawing.Size(92, 22);
            this.PrzyciskAnuluj.TabIndex = 4;
            this.PrzyciskAnuluj.Text = "Anuluj";
            // 
            // PrzyciskOK
            // 
            this.PrzyciskOK.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.PrzyciskOK.Appearance.Options.UseFont = true;
            this.PrzyciskOK.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.PrzyciskOK.Location = new System.Drawing.Point(398, 104);
            this.PrzyciskOK.Name = "PrzyciskOK";
            this.PrzyciskOK.Size = new System.Drawing.Size(92, 22);
            this.PrzyciskOK.TabIndex = 3;
            this.PrzyciskOK.Text = "Zapisz";
            this.PrzyciskOK.Click += new System.EventHandler(this.PrzyciskOK_Click);
            // 
            // OknoWyborKlucza
            // 
            this.AcceptButton = this.PrzyciskOK;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.CancelButton = this.PrzyciskAnuluj;
            this.ClientSize = new System.Drawing.Size(502, 136);
            this.Controls.Add(this.groupControl1);
            this.Controls.Add(this.PrzyciskAnuluj);
            this.Controls.Add(this.PrzyciskOK);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "OknoWyborKlucza";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Licencja";
            this.Shown += new System.EventHandler(this.OknoWyborKlucza_Shown);
            ((System.ComponentModel.ISupportInitialize)(this.groupControl1)).EndInit();
            this.groupControl1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.sciezka.Properties)).EndInit();
            this.ResumeLayout(false);
        }

        #endregion

        private DevExpress.XtraEditors.GroupControl groupControl1;
        private DevExpress.XtraEditors.TextEdit sciezka;
        private DevExpress.XtraEditors.SimpleButton PrzyciskWybierz;
        private DevExpress.XtraEditors.LabelControl informacja;
        private DevExpress.XtraEditors.SimpleButton PrzyciskAnuluj;
        private DevExpress.XtraEditors.SimpleButton PrzyciskOK;
    }
}
