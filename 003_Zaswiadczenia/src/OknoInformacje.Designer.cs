namespace Zaswiadczenia
{
    partial class OknoInformacje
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
            this.nazwa = new DevExpress.XtraEditors.LabelControl();
            this.wersja = new DevExpress.XtraEditors.LabelControl();
            this.licencja = new DevExpress.XtraEditors.LabelControl();
            this.PrzyciskOK = new DevExpress.XtraEditors.SimpleButton();
            this.SuspendLayout();
            // 
            // nazwa
            // 
            this.nazwa.Appearance.Font = new System.Drawing.Font("Tahoma", 12F, System.Drawing.FontStyle.Bold);
            this.nazwa.Appearance.Options.UseFont = true;
            this.nazwa.Location = new System.Drawing.Point(12, 12);
            this.nazwa.Name = "nazwa";
            this.nazwa.Text = "Zaświadczenia o przyjęciu pojazdów";
            // 
            // wersja
            // 
            this.wersja.Location = new System.Drawing.Point(12, 44);
            this.wersja.Name = "wersja";
            this.wersja.Text = "Wersja:";
            // 
            // licencja
            // 
            this.licencja.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical;
            this.licencja.Location = new System.Drawing.Point(12, 68);
            this.licencja.Name = "licencja";
            this.licencja.Size = new System.Drawing.Size(380, 80);
            this.licencja.Text = "Wersja demonstracyjna";
            // 
            // PrzyciskOK
            // 
            this.PrzyciskOK.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.PrzyciskOK.Appearance.Options.UseFont = true;
            this.PrzyciskOK.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.PrzyciskOK.Location = new System.Drawing.Point(300, 156);
            this.PrzyciskOK.Name = "PrzyciskOK";
            this.PrzyciskOK.Size = new System.Drawing.Size(92, 22);
            this.PrzyciskOK.TabIndex = 0;
            this.PrzyciskOK.Text = "Zamknij";
            // 
            // OknoInformacje
            // 
            this.AcceptButton = this.PrzyciskOK;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.CancelButton = this.PrzyciskOK;
            this.ClientSize = new System.Drawing.Size(404, 188);
            this.Controls.Add(this.nazwa);
            this.Controls.Add(this.wersja);
            this.Controls.Add(this.licencja);
            this.Controls.Add(this.PrzyciskOK);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "OknoInformacje";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "O programie";
            this.Shown += new System.EventHandler(this.OknoInformacje_Shown);
            this.ResumeLayout(false);
        }

        #endregion

        private DevExpress.XtraEditors.LabelControl nazwa;
        private DevExpress.XtraEditors.LabelControl wersja;
        private DevExpress.XtraEditors.LabelControl licencja;
        private DevExpress.XtraEditors.SimpleButton PrzyciskOK;
    }
}
