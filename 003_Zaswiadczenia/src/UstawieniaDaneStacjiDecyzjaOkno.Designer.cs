namespace Zaswiadczenia
{
    partial class UstawieniaDaneStacjiDecyzjaOkno
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.lokal = new DevExpress.XtraEditors.TextEdit();
            this.miasto = new DevExpress.XtraEditors.TextEdit();
            this.kod_pocztowy = new DevExpress.XtraEditors.TextEdit();
            this.labelControl4 = new DevExpress.XtraEditors.LabelControl();
            this.ulica = new DevExpress.XtraEditors.TextEdit();
            this.labelControl5 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.groupControl2 = new DevExpress.XtraEditors.GroupControl();
            this.nazwa = new DevExpress.XtraEditors.TextEdit();
            this.labelControl6 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl7 = new DevExpress.XtraEditors.LabelControl();
            this.rodzaj_decyzji = new DevExpress.XtraEditors.ComboBoxEdit();
            this.labelControl8 = new DevExpress.XtraEditors.LabelControl();
            this.PrzyciskOK = new DevExpress.XtraEditors.SimpleButton();
            this.numer_decyzji = new DevExpress.XtraEditors.TextEdit();
            this.aktywna = new DevExpress.XtraEditors.CheckEdit();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.PrzyciskAnuluj = new DevExpress.XtraEditors.SimpleButton();
            this.groupControl1 = new DevExpress.XtraEditors.GroupControl();
            this.data_wydania = new DevExpress.XtraEditors.DateEdit();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.lokal.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.miasto.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.kod_pocztowy.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.ulica.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl2)).BeginInit();
            this.groupControl2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.nazwa.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.rodzaj_decyzji.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.numer_decyzji.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.aktywna.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl1)).BeginInit();
            this.groupControl1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.data_wydania.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.data_wydania.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // lokal
            // 
            this.lokal.Location = new System.Drawing.Point(329, 54);
            this.lokal.Name = "lokal";
            this.lokal.Size = new System.Drawing.Size(63, 20);
            this.lokal.TabIndex = 16;
            // 
            // miasto
            // 
            this.miasto.Location = new System.Drawing.Point(217, 80);
            this.miasto.Name = "miasto";
            this.miasto.Size = new System.Drawing.Size(175, 20);
            this.miasto.TabIndex = 20;
            // 
            // kod_pocztowy
            // 
            this.kod_pocztowy.Location = new System.Drawing.Point(80, 80);
            this.kod_pocztowy.Name = "kod_pocztowy";
            this.kod_pocztowy.Size = new System.Drawing.Size(80, 20);
            this.kod_pocztowy.TabIndex = 18;
            // 
            // labelControl4
            // 
            this.labelControl4.Location = new System.Drawing.Point(282, 57);
            this.labelControl4.Name = "labelControl4";
            this.labelControl4.Size = new System.Drawing.Size(41, 13);
            this.labelControl4.TabIndex = 15;
            this.labelControl4.Text = "Nr lokalu";
            // 
            // ulica
            // 
            this.ulica.Location = new System.Drawing.Point(80, 54);
            this.ulica.Name = "ulica";
            this.ulica.Size = new System.Drawing.Size(196, 20);
            this.ulica.TabIndex = 14;
            // 
            // labelControl5
            // 
            this.labelControl5.Location = new System.Drawing.Point(180, 83);
            this.labelControl5.Name = "labelControl5";
            this.labelControl5.Size = new System.Drawing.Size(31, 13);
            this.labelControl5.TabIndex = 19;
            this.labelControl5.Text = "Miasto";
            // 
            // labelControl3
            // 
            this.labelControl3.Location = new System.Drawing.Point(7, 83);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(67, 13);
            this.labelControl3.TabIndex = 17;
            this.labelControl3.Text = "Kod pocztowy";
            // 
            // groupControl2
            // 
            this.groupControl2.Controls.Add(this.lokal);
            this.groupControl2.Controls.Add(this.miasto);
            this.groupControl2.Controls.Add(this.kod_pocztowy);
            this.groupControl2.Controls.Add(this.labelControl4);
            this.groupControl2.Controls.Add(this.ulica);
            this.groupControl2.Controls.Add(this.labelControl5);
            this.groupControl2.Controls.Add(this.labelControl3);
            this.groupControl2.Controls.Add(this.nazwa);
            this.groupControl2.Controls.Add(this.labelControl6);
            this.groupControl2.Controls.Add(this.labelControl7);
            this.groupControl2.Location = new System.Drawing.Point(12, 132);
            this.groupControl2.Name = "groupControl2";
            this.groupControl2.Size = new System.Drawing.Size(402, 114);
            this.groupControl2.TabIndex = 12;
            this.groupControl2.Text = "Organ wydający";
            // 
            // nazwa
            // 
            this.nazwa.Location = new System.Drawing.Point(80, 28);
            this.nazwa.Name = "nazwa";
            this.nazwa.Size = new System.Drawing.Size(312, 20);
            this.nazwa.TabIndex = 12;
            // 
            // labelControl6
            // 
            this.labelControl6.Location = new System.Drawing.Point(52, 57);
            this.labelControl6.Name = "labelControl6";
            this.labelControl6.Size = new System.Drawing.Size(22, 13);
            this.labelControl6.TabIndex = 13;
            this.labelControl6.Text = "Ulica";
            // 
            // labelControl7
            // 
            this.labelControl7.Location = new System.Drawing.Point(42, 31);
            this.labelControl7.Name = "labelControl7";
            this.labelControl7.Size = new System.Drawing.Size(32, 13);
            this.labelControl7.TabIndex = 11;
            this.labelControl7.Text = "Nazwa";
            // 
            // rodzaj_decyzji
            // 
            this.rodzaj_decyzji.Location = new System.Drawing.Point(92, 58);
            this.rodzaj_decyzji.Name = "rodzaj_decyzji";
            this.rodzaj_decyzji.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.rodzaj_decyzji.Properties.Items.AddRange(new object[] {
            "Zezwolenie w zakresie zbierania odpadów",
            "Pozwolenie zintegrowane w zakresie zbierania odpadów",
            "Decyzja w zakresie zbierania odpadów",
            "Zezwolenie w zakresie gospodarki odpadami ",
            "Pozwolenie zintegrowane w zakresie gospodarki odpadami ",
            "Decyzja w zakresie gospodarki odpadami"});
            this.rodzaj_decyzji.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor;
            this.rodzaj_decyzji.Size = new System.Drawing.Size(300, 20);
            this.rodzaj_decyzji.TabIndex = 10;
            // 
            // labelControl8
            // 
            this.labelControl8.Location = new System.Drawing.Point(17, 87);
            this.labelControl8.Name = "labelControl8";
            this.labelControl8.Size = new System.Drawing.Size(67, 13);
            this.labelControl8.TabIndex = 8;
            this.labelControl8.Text = "Numer decyzji";
            // 
            // PrzyciskOK
            // 
            this.PrzyciskOK.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.PrzyciskOK.Appearance.Options.UseFont = true;
            this.PrzyciskOK.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.PrzyciskOK.Location = new System.Drawing.Point(329, 252);
            this.PrzyciskOK.Name = "PrzyciskOK";
            this.PrzyciskOK.Size = new System.Drawing.Size(75, 23);
            this.PrzyciskOK.TabIndex = 9;
            this.PrzyciskOK.Text = "Zapisz";
            this.PrzyciskOK.Click += new System.EventHandler(this.PrzyciskOK_Click);
            // 
            // numer_decyzji
            // 
            this.numer_decyzji.Location = new System.Drawing.Point(92, 84);
            this.numer_decyzji.Name = "numer_decyzji";
            this.numer_decyzji.Size = new System.Drawing.Size(300, 20);
            this.numer_decyzji.TabIndex = 9;
            // 
            // aktywna
            // 
            this.aktywna.Location = new System.Drawing.Point(9, 32);
            this.aktywna.Name = "aktywna";
            this.aktywna.Properties.Caption = "Aktywna";
            this.aktywna.Size = new System.Drawing.Size(75, 19);
            this.aktywna.TabIndex = 3;
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(17, 61);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(69, 13);
            this.labelControl1.TabIndex = 4;
            this.labelControl1.Text = "Rodzaj decyzji";
            // 
            // PrzyciskAnuluj
            // 
            this.PrzyciskAnuluj.Appearance.ForeColor = System.Drawing.Color.Red;
            this.PrzyciskAnuluj.Appearance.Options.UseForeColor = true;
            this.PrzyciskAnuluj.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.PrzyciskAnuluj.Location = new System.Drawing.Point(248, 252);
            this.PrzyciskAnuluj.Name = "PrzyciskAnuluj";
            this.PrzyciskAnuluj.Size = new System.Drawing.Size(75, 23);
            this.PrzyciskAnuluj.TabIndex = 10;
            this.PrzyciskAnuluj.Text = "Anuluj";
            // 
            // groupControl1
            // 
            this.groupControl1.Controls.Add(this.rodzaj_decyzji);
            this.groupControl1.Controls.Add(this.labelControl8);
            this.groupControl1.Controls.Add(this.numer_decyzji);
            this.groupControl1.Controls.Add(this.aktywna);
            this.groupControl1.Controls.Add(this.labelControl1);
            this.groupControl1.Controls.Add(this.data_wydania);
            this.groupControl1.Controls.Add(this.labelControl2);
            this.groupControl1.Location = new System.Drawing.Point(12, 12);
            this.groupControl1.Name = "groupControl1";
            this.groupControl1.Size = new System.Drawing.Size(402, 114);
            this.groupControl1.TabIndex = 11;
            this.groupControl1.Text = "Decyzja";
            // 
            // data_wydania
            // 
            this.data_wydania.EditValue = null;
            this.data_wydania.Location = new System.Drawing.Point(168, 31);
            this.data_wydania.Name = "data_wydania";
            this.data_wydania.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.data_wydania.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.data_wydania.Size = new System.Drawing.Size(135, 20);
            this.data_wydania.TabIndex = 7;
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(96, 34);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(66, 13);
            this.labelControl2.TabIndex = 6;
            this.labelControl2.Text = "Data wydania";
            // 
            // UstawieniaDaneStacjiDecyzjaOkno
            // 
            this.AcceptButton = this.PrzyciskOK;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.CancelButton = this.PrzyciskAnuluj;
            this.ClientSize = new System.Drawing.Size(426, 287);
            this.Controls.Add(this.groupControl2);
            this.Controls.Add(this.PrzyciskOK);
            this.Controls.Add(this.PrzyciskAnuluj);
            this.Controls.Add(this.groupControl1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "UstawieniaDaneStacjiDecyzjaOkno";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Decyzja";
            this.Shown += new System.EventHandler(this.UstawieniaDaneStacjiDecyzjaOkno_Shown);
            ((System.ComponentModel.ISupportInitialize)(this.lokal.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.miasto.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.kod_pocztowy.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.ulica.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl2)).EndInit();
            this.groupControl2.ResumeLayout(false);
            this.groupControl2.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.nazwa.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.rodzaj_decyzji.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.numer_decyzji.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.aktywna.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl1)).EndInit();
            this.groupControl1.ResumeLayout(false);
            this.groupControl1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.data_wydania.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.data_wydania.Properties)).EndInit();
            this.ResumeLayout(false);
        }

        public DevExpress.XtraEditors.TextEdit lokal;
        public DevExpress.XtraEditors.TextEdit miasto;
        public DevExpress.XtraEditors.TextEdit kod_pocztowy;
        private DevExpress.XtraEditors.LabelControl labelControl4;
        public DevExpress.XtraEditors.TextEdit ulica;
        private DevExpress.XtraEditors.LabelControl labelControl5;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.GroupControl groupControl2;
        public DevExpress.XtraEditors.TextEdit nazwa;
        private DevExpress.XtraEditors.LabelControl labelControl6;
        private DevExpress.XtraEditors.LabelControl labelControl7;
        private DevExpress.XtraEditors.ComboBoxEdit rodzaj_decyzji;
        private DevExpress.XtraEditors.LabelControl labelControl8;
        private DevExpress.XtraEditors.SimpleButton PrzyciskOK;
        private DevExpress.XtraEditors.TextEdit numer_decyzji;
        private DevExpress.XtraEditors.CheckEdit aktywna;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.SimpleButton PrzyciskAnuluj;
        private DevExpress.XtraEditors.GroupControl groupControl1;
        private DevExpress.XtraEditors.DateEdit data_wydania;
        private DevExpress.XtraEditors.LabelControl labelControl2;
    }
}
