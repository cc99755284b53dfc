namespace Allemex.Dodatki
{
    partial class OknoBledu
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
            this.grupaBlad = new DevExpress.XtraEditors.GroupControl();
            this.klasa = new DevExpress.XtraEditors.LabelControl();
            this.blad = new DevExpress.XtraEditors.MemoEdit();
            this.grupaZgloszenie = new DevExpress.XtraEditors.GroupControl();
            this.etykietaEmail = new DevExpress.XtraEditors.LabelControl();
            this.email = new DevExpress.XtraEditors.TextEdit();
            this.etykietaKomentarz = new DevExpress.XtraEditors.LabelControl();
            this.komentarz = new DevExpress.XtraEditors.MemoEdit();
            this.PrzyciskAnuluj = new DevExpress.XtraEditors.SimpleButton();
            this.PrzyciskWyslij = new DevExpress.XtraEditors.SimpleButton();
            ((System.ComponentModel.ISupportInitialize)(this.grupaBlad)).BeginInit();
            this.grupaBlad.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.blad.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grupaZgloszenie)).BeginInit();
            this.grupaZgloszenie.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.email.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.komentarz.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // grupaBlad
            // 
            this.grupaBlad.Controls.Add(this.klasa);
            this.grupaBlad.Controls.Add(this.blad);
            this.grupaBlad.Dock = System.Windows.Forms.DockStyle.Top;
            this.grupaBlad.Location = new System.Drawing.Point(0, 0);
            this.grupaBlad.Name = "grupaBlad";
            this.grupaBlad.Size = new System.Drawing.Size(502, 150);
            this.grupaBlad.TabIndex = 0;
            this.grupaBlad.Text = "W programie wystąpił błąd";
            // 
            // klasa
            // 
            this.klasa.Location = new System.Drawing.Point(8, 26);
            this.klasa.Name = "klasa";
            this.klasa.Text = "Klasa:";
            // 
            // blad
            // 
            this.blad.Location = new System.Drawing.Point(8, 46);
            this.blad.Name = "blad";
            this.blad.Size = new System.Drawing.Size(486, 96);
            this.blad.TabIndex = 1;
            // 
            // grupaZgloszenie
            // 
            this.grupaZgloszenie.Controls.Add(this.etykietaEmail);
            this.grupaZgloszenie.Controls.Add(this.email);
            this.grupaZgloszenie.Controls.Add(this.etykietaKomentarz);
            this.grupaZgloszenie.Controls.Add(this.komentarz);
            this.grupaZgloszenie.Dock = System.Windows.Forms.DockStyle.Top;
            this.grupaZgloszenie.Location = new System.Drawing.Point(0, 150);
            this.grupaZgloszenie.Name = "grupaZgloszenie";
            this.grupaZgloszenie.Size = new System.Drawing.Size(502, 170);
            this.grupaZgloszenie.TabIndex = 2;
            this.grupaZgloszenie.Text = "Zgłoszenie do producenta";
            // 
            // etykietaEmail
            // 
            this.etykietaEmail.Location = new System.Drawing.Point(8, 29);
            this.etykietaEmail.Name = "etykietaEmail";
            this.etykietaEmail.Text = "Twój adres e-mail:";
            // 
            // email
            // 
            this.email.Location = new System.Drawing.Point(120, 26);
            this.email.Name = "email";
            this.email.Size = new System.Drawing.Size(374, 20);
            this.email.TabIndex = 3;
            // 
            // etykietaKomentarz
            // 
            this.etykietaKomentarz.Location = new System.Drawing.Point(8, 54);
            this.etykietaKomentarz.Name = "etykietaKomentarz";
            this.etykietaKomentarz.Text = "Treść / komentarz:";
            // 
            // komentarz
            // 
            this.komentarz.Location = new System.Drawing.Point(8, 72);
            this.komentarz.Name = "komentarz";
            this.komentarz.Size = new System.Drawing.Size(486, 90);
            this.komentarz.TabIndex = 4;
            // 
            // PrzyciskAnuluj
            // 
            this.PrzyciskAnuluj.Anchor = System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right;
            this.PrzyciskAnuluj.Appearance.ForeColor = System.Drawing.Color.Red;
            this.PrzyciskAnuluj.Appearance.Options.UseForeColor = true;
            this.PrzyciskAnuluj.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.PrzyciskAnuluj.Location = new System.Drawing.Point(298, 330);
            this.PrzyciskAnuluj.Name = "PrzyciskAnuluj";
            this.PrzyciskAnuluj.Size = new System.Drawing.Size(92, 22);
            this.PrzyciskAnuluj.TabIndex = 6;
            this.PrzyciskAnuluj.Text = "Zamknij";
            // 
            // PrzyciskWyslij
            // 
            this.PrzyciskWyslij.Anchor = System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right;
            this.PrzyciskWyslij.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.PrzyciskWyslij.Appearance.Options.UseFont = true;
            this.PrzyciskWyslij.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.PrzyciskWyslij.Image = global::Zaswiadczenia.Properties.Resources.poczta;
            this.PrzyciskWyslij.Location = new System.Drawing.Point(398, 330);
            this.PrzyciskWyslij.Name = "PrzyciskWyslij";
            this.PrzyciskWyslij.Size = new System.Drawing.Size(92, 22);
            this.PrzyciskWyslij.TabIndex = 5;
            this.PrzyciskWyslij.Text = "Wyślij";
            this.PrzyciskWyslij.Click += new System.EventHandler(this.PrzyciskWyslij_Click);
            // 
            // OknoBledu
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.CancelButton = this.PrzyciskAnuluj;
            this.ClientSize = new System.Drawing.Size(502, 362);
            this.Controls.Add(this.grupaZgloszenie);
            this.Controls.Add(this.grupaBlad);
            this.Controls.Add(this.PrzyciskAnuluj);
            this.Controls.Add(this.PrzyciskWyslij);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "OknoBledu";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Błąd programu";
            this.Shown += new System.EventHandler(this.OknoBledu_Shown);
            ((System.ComponentModel.ISupportInitialize)(this.grupaBlad)).EndInit();
            this.grupaBlad.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.blad.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grupaZgloszenie)).EndInit();
            this.grupaZgloszenie.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.email.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.komentarz.Properties)).EndInit();
            this.ResumeLayout(false);
        }

        #endregion

        private DevExpress.XtraEditors.GroupControl grupaBlad;
        private DevExpress.XtraEditors.LabelControl klasa;
        private DevExpress.XtraEditors.MemoEdit blad;
        private DevExpress.XtraEditors.GroupControl grupaZgloszenie;
        private DevExpress.XtraEditors.LabelControl etykietaEmail;
        private DevExpress.XtraEditors.TextEdit email;
        private DevExpress.XtraEditors.LabelControl etykietaKomentarz;
        private DevExpress.XtraEditors.MemoEdit komentarz;
        private DevExpress.XtraEditors.SimpleButton PrzyciskAnuluj;
        private DevExpress.XtraEditors.SimpleButton PrzyciskWyslij;
    }
}
