namespace Zaswiadczenia
{
    partial class UstawieniaDaneStacjiOkno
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
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.nazwa = new DevExpress.XtraEditors.TextEdit();
            this.ulica = new DevExpress.XtraEditors.TextEdit();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.kod_pocztowy = new DevExpress.XtraEditors.TextEdit();
            this.labelControl4 = new DevExpress.XtraEditors.LabelControl();
            this.lokal = new DevExpress.XtraEditors.TextEdit();
            this.miasto = new DevExpress.XtraEditors.TextEdit();
            this.labelControl5 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl6 = new DevExpress.XtraEditors.LabelControl();
            this.nip = new DevExpress.XtraEditors.TextEdit();
            this.labelControl7 = new DevExpress.XtraEditors.LabelControl();
            this.regon = new DevExpress.XtraEditors.TextEdit();
            this.PrzyciskAnuluj = new DevExpress.XtraEditors.SimpleButton();
            this.PrzyciskOK = new DevExpress.XtraEditors.SimpleButton();
            this.labelControl8 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl9 = new DevExpress.XtraEditors.LabelControl();
            this.NumerDomu = new DevExpress.XtraEditors.TextEdit();
            ((System.ComponentModel.ISupportInitialize)(this.nazwa.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.ulica.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.kod_pocztowy.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lokal.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.miasto.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.nip.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.regon.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.NumerDomu.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(52, 61);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(32, 13);
            this.labelControl1.TabIndex = 1;
            this.labelControl1.Text = "Nazwa";
            // 
            // nazwa
            // 
            this.nazwa.Location = new System.Drawing.Point(90, 58);
            this.nazwa.Name = "nazwa";
            this.nazwa.Size = new System.Drawing.Size(425, 20);
            this.nazwa.TabIndex = 2;
            // 
            // ulica
            // 
            this.ulica.Location = new System.Drawing.Point(90, 84);
            this.ulica.Name = "ulica";
            this.ulica.Size = new System.Drawing.Size(196, 20);
            this.ulica.TabIndex = 4;
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(62, 87);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(22, 13);
            this.labelControl2.TabIndex = 3;
            this.labelControl2.Text = "Ulica";
            // 
            // labelControl3
            // 
            this.labelControl3.Location = new System.Drawing.Point(17, 113);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(67, 13);
            this.labelControl3.TabIndex = 7;
            this.labelControl3.Text = "Kod pocztowy";
            // 
            // kod_pocztowy
            // 
            this.kod_pocztowy.Location = new System.Drawing.Point(90, 110);
            this.kod_pocztowy.Name = "kod_pocztowy";
            this.kod_pocztowy.Size = new System.Drawing.Size(80, 20);
            this.kod_pocztowy.TabIndex = 8;
            // 
            // labelControl4
            // 
            this.labelControl4.Location = new System.Drawing.Point(405, 87);
            this.labelControl4.Name = "labelControl4";
            this.labelControl4.Size = new System.Drawing.Size(41, 13);
            this.labelControl4.TabIndex = 5;
            this.labelControl4.Text = "Nr lokalu";
            // 
            // lokal
            // 
            this.lokal.Location = new System.Drawing.Point(452, 84);
            this.lokal.Name = "lokal";
            this.lokal.Size = new System.Drawing.Size(63, 20);
            this.lokal.TabIndex = 6;
            // 
            // miasto
            // 
            this.miasto.Location = new System.Drawing.Point(227, 110);
            this.miasto.Name = "miasto";
            this.miasto.Size = new System.Drawing.Size(288, 20);
            this.miasto.TabIndex = 10;
            // 
            // labelControl5
            // 
            this.labelControl5.Location = new System.Drawing.Point(190, 113);
            this.labelControl5.Name = "labelControl5";
            this.labelControl5.Size = new System.Drawing.Size(31, 13);
            this.labelControl5.TabIndex = 9;
            this.labelControl5.Text = "Miasto";
            // 
            // labelControl6
            // 
            this.labelControl6.Location = new System.Drawing.Point(67, 139);
            this.labelControl6.Name = "labelControl6";
            this.labelControl6.Size = new System.Drawing.Size(17, 13);
            this.labelControl6.TabIndex = 11;
            this.labelControl6.Text = "NIP";
            // 
            // nip
            // 
            this.nip.Location = new System.Drawing.Point(90, 136);
            this.nip.Name = "nip";
            this.nip.Size = new System.Drawing.Size(211, 20);
            this.nip.TabIndex = 12;
            // 
            // labelControl7
            // 
            this.labelControl7.Location = new System.Drawing.Point(307, 139);
            this.labelControl7.Name = "labelControl7";
            this.labelControl7.Size = new System.Drawing.Size(35, 13);
            this.labelControl7.TabIndex = 13;
            this.labelControl7.Text = "REGON";
            // 
            // regon
            // 
            this.regon.Location = new System.Drawing.Point(349, 136);
            this.regon.Name = "regon";
            this.regon.Size = new System.Drawing.Size(166, 20);
            this.regon.TabIndex = 14;
            // 
            // PrzyciskAnuluj
            // 
            this.PrzyciskAnuluj.Appearance.ForeColor = System.Drawing.Color.Red;
            this.PrzyciskAnuluj.Appearance.Options.UseForeColor = true;
            this.PrzyciskAnuluj.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.PrzyciskAnuluj.Location = new System.Drawing.Point(317, 181);
            this.PrzyciskAnuluj.Name = "PrzyciskAnuluj";
            this.PrzyciskAnuluj.Size = new System.Drawing.Size(96, 23);
            this.PrzyciskAnuluj.TabIndex = 16;
            this.PrzyciskAnuluj.Text = "Anuluj";
            // 
            // PrzyciskOK
            // 
            this.PrzyciskOK.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.PrzyciskOK.Appearance.Options.UseFont = true;
            this.PrzyciskOK.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.PrzyciskOK.Location = new System.Drawing.Point(419, 181);
            this.PrzyciskOK.Name = "PrzyciskOK";
            this.PrzyciskOK.Size = new System.Drawing.Size(96, 23);
            this.PrzyciskOK.TabIndex = 15;
            this.PrzyciskOK.Text = "Zapisz";
            this.PrzyciskOK.Click += new System.EventHandler(this.PrzyciskOK_Click);
            // 
            // labelControl8
            // 
            this.labelControl8.AllowHtmlString = true;
            this.labelControl8.Appearance.Options.UseTextOptions = true;
            this.labelControl8.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center;
            this.labelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical;
            this.labelControl8.Location = new System.Drawing.Point(90, 12);
            this.labelControl8.Name = "labelControl8";
            this.labelControl8.Size = new System.Drawing.Size(312, 36);
            this.labelControl8.TabIndex = 0;
            this.labelControl8.Text = "Dane stacji demontażu, z którą punkt zbierania pojazdów\r\nwycofanych z eksploatacj" +
    "i posiada podpisaną umowę.";
            // 
            // labelControl9
            // 
            this.labelControl9.Location = new System.Drawing.Point(292, 87);
            this.labelControl9.Name = "labelControl9";
            this.labelControl9.Size = new System.Drawing.Size(40, 13);
            this.labelControl9.TabIndex = 5;
            this.labelControl9.Text = "Nr domu";
            // 
            // NumerDomu
            // 
            this.NumerDomu.Location = new System.Drawing.Point(336, 84);
            this.NumerDomu.Name = "NumerDomu";
            this.NumerDomu.Size = new System.Drawing.Size(63, 20);
            this.NumerDomu.TabIndex = 6;
            // 
            // UstawieniaDaneStacjiOkno
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(526, 219);
            this.Controls.Add(this.labelControl8);
            this.Controls.Add(this.PrzyciskOK);
            this.Controls.Add(this.PrzyciskAnuluj);
            this.Controls.Add(this.NumerDomu);
            this.Controls.Add(this.lokal);
            this.Controls.Add(this.miasto);
            this.Controls.Add(this.regon);
            this.Controls.Add(this.nip);
            this.Controls.Add(this.kod_pocztowy);
            this.Controls.Add(this.labelControl9);
            this.Controls.Add(this.labelControl4);
            this.Controls.Add(this.labelControl7);
            this.Controls.Add(this.ulica);
            this.Controls.Add(this.labelControl6);
            this.Controls.Add(this.labelControl5);
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.nazwa);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.labelControl1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "UstawieniaDaneStacjiOkno";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Dane stacji demontażu pojazdów";
            this.Shown += new System.EventHandler(this.UstawieniaDaneStacjiOkno_Shown);
            ((System.ComponentModel.ISupportInitialize)(this.nazwa.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.ulica.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.kod_pocztowy.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lokal.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.miasto.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.nip.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.regon.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.NumerDomu.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.LabelControl labelControl4;
        private DevExpress.XtraEditors.LabelControl labelControl5;
        private DevExpress.XtraEditors.LabelControl labelControl6;
        private DevExpress.XtraEditors.LabelControl labelControl7;
        private DevExpress.XtraEditors.SimpleButton PrzyciskAnuluj;
        private DevExpress.XtraEditors.SimpleButton PrzyciskOK;
        public DevExpress.XtraEditors.TextEdit nazwa;
        private DevExpress.XtraEditors.LabelControl labelControl8;
        public DevExpress.XtraEditors.TextEdit ulica;
        public DevExpress.XtraEditors.TextEdit kod_pocztowy;
        public DevExpress.XtraEditors.TextEdit lokal;
        public DevExpress.XtraEditors.TextEdit miasto;
        public DevExpress.XtraEditors.TextEdit nip;
        public DevExpress.XtraEditors.TextEdit regon;
        private DevExpress.XtraEditors.LabelControl labelControl9;
        public DevExpress.XtraEditors.TextEdit NumerDomu;
    }
}
