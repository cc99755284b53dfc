namespace Zaswiadczenia
{
    partial class DaneStacji_Okno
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
            this.etykieta_nazwa = new DevExpress.XtraEditors.LabelControl();
            this.nazwa = new DevExpress.XtraEditors.TextEdit();
            this.etykieta_ulica = new DevExpress.XtraEditors.LabelControl();
            this.ulica = new DevExpress.XtraEditors.TextEdit();
            this.etykieta_numer_domu = new DevExpress.XtraEditors.LabelControl();
            this.numer_domu = new DevExpress.XtraEditors.TextEdit();
            this.etykieta_lokal = new DevExpress.XtraEditors.LabelControl();
            this.lokal = new DevExpress.XtraEditors.TextEdit();
            this.etykieta_kod_pocztowy = new DevExpress.XtraEditors.LabelControl();
            this.kod_pocztowy = new DevExpress.XtraEditors.TextEdit();
            this.etykieta_miasto = new DevExpress.XtraEditors.LabelControl();
            this.miasto = new DevExpress.XtraEditors.TextEdit();
            this.etykieta_nip = new DevExpress.XtraEditors.LabelControl();
            this.nip = new DevExpress.XtraEditors.TextEdit();
            this.etykieta_regon = new DevExpress.XtraEditors.LabelControl();
            this.regon = new DevExpress.XtraEditors.TextEdit();
            this.etykieta_telefon = new DevExpress.XtraEditors.LabelControl();
            this.telefon = new DevExpress.XtraEditors.TextEdit();
            this.etykieta_miejsce_dzialalnosci = new DevExpress.XtraEditors.LabelControl();
            this.miejsce_dzialalnosci = new DevExpress.XtraEditors.TextEdit();
            this.etykieta_miasto_oddzialu = new DevExpress.XtraEditors.LabelControl();
            this.miasto_oddzialu = new DevExpress.XtraEditors.TextEdit();
            this.etykieta_rodzaj = new DevExpress.XtraEditors.LabelControl();
            this.rodzaj_dzialalnosci = new DevExpress.XtraEditors.ComboBoxEdit();
            this.etykieta_logo = new DevExpress.XtraEditors.LabelControl();
            this.logo = new DevExpress.XtraEditors.TextEdit();
            this.etykieta_wystawiajacy = new DevExpress.XtraEditors.LabelControl();
            this.wystawiajacy = new DevExpress.XtraEditors.TextEdit();
            this.etykieta_seria_kompletnych = new DevExpress.XtraEditors.LabelControl();
            this.seria_kompletnych = new DevExpress.XtraEditors.TextEdit();
            this.etykieta_seria_niekompletnych = new DevExpress.XtraEditors.LabelControl();
            this.seria_niekompletnych = new DevExpress.XtraEditors.TextEdit();
            this.etykieta_ilosc = new DevExpress.XtraEditors.LabelControl();
            this.ilosc_wydrukow = new DevExpress.XtraEditors.SpinEdit();
            this.PrzyciskLogo = new DevExpress.XtraEditors.SimpleButton();
            this.PrzyciskDaneStacji = new DevExpress.XtraEditors.SimpleButton();
            this.PrzyciskDecyzja = new DevExpress.XtraEditors.SimpleButton();
            this.PrzyciskAnuluj = new DevExpress.XtraEditors.SimpleButton();
            this.PrzyciskOK = new DevExpress.XtraEditors.SimpleButton();
            this.grupaPieczatka = new DevExpress.XtraEditors.GroupControl();
            this.grupaWydruki = new DevExpress.XtraEditors.GroupControl();
            this.SuspendLayout();
            // 
            // etykieta_nazwa
            // 
            this.etykieta_nazwa.Location = new System.Drawing.Point(8, 31);
            this.etykieta_nazwa.Name = "etykieta_nazwa";
            this.etykieta_nazwa.Text = "Nazwa firmy:";
            // 
            // nazwa
            // 
            this.nazwa.Location = new System.Drawing.Point(200, 28);
            this.nazwa.Name = "nazwa";
            this.nazwa.Size = new System.Drawing.Size(330, 20);
            this.nazwa.TabIndex = 1;
            // 
            // etykieta_ulica
            // 
            this.etykieta_ulica.Location = new System.Drawing.Point(8, 57);
            this.etykieta_ulica.Name = "etykieta_ulica";
            this.etykieta_ulica.Text = "Ulica:";
            // 
            // ulica
            // 
            this.ulica.Location = new System.Drawing.Point(200, 54);
            this.ulica.Name = "ulica";
            this.ulica.Size = new System.Drawing.Size(330, 20);
            this.ulica.TabIndex = 2;
            // 
            // etykieta_numer_domu
            // 
            this.etykieta_numer_domu.Location = new System.Drawing.Point(8, 83);
            this.etykieta_numer_domu.Name = "etykieta_numer_domu";
            this.etykieta_numer_domu.Text = "Numer domu:";
            // 
            // numer_domu
            // 
            this.numer_domu.Location = new System.Drawing.Point(200, 80);
            this.numer_domu.Name = "numer_domu";
            this.numer_domu.Size = new System.Drawing.Size(330, 20);
            this.numer_domu.TabIndex = 3;
            // 
            // etykieta_lokal
            // 
            this.etykieta_lokal.Location = new System.Drawing.Point(8, 109);
            this.etykieta_lokal.Name = "etykieta_lokal";
            this.etykieta_lokal.Text = "Numer lokalu:";
            // 
            // lokal
            // 
            this.lokal.Location = new System.Drawing.Point(200, 106);
            this.lokal.Name = "lokal";
            this.lokal.Size = new System.Drawing.Size(330, 20);
            this.lokal.TabIndex = 4;
            // 
            // etykieta_kod_pocztowy
            // 
            this.etykieta_kod_pocztowy.Location = new System.Drawing.Point(8, 135);
            this.etykieta_kod_pocztowy.Name = "etykieta_kod_pocztowy";
            this.etykieta_kod_pocztowy.Text = "Kod pocztowy:";
            // 
            // kod_pocztowy
            // 
            this.kod_pocztowy.Location = new System.Drawing.Point(200, 132);
            this.kod_pocztowy.Name = "kod_pocztowy";
            this.kod_pocztowy.Size = new System.Drawing.Size(330, 20);
            this.kod_pocztowy.TabIndex = 5;
            // 
            // etykieta_miasto
            // 
            this.etykieta_miasto.Location = new System.Drawing.Point(8, 161);
            this.etykieta_miasto.Name = "etykieta_miasto";
            this.etykieta_miasto.Text = "Miasto:";
            // 
            // miasto
            // 
            this.miasto.Location = new System.Drawing.Point(200, 158);
            this.miasto.Name = "miasto";
            this.miasto.Size = new System.Drawing.Size(330, 20);
            this.miasto.TabIndex = 6;
            // 
            // etykieta_nip
            // 
            this.etykieta_nip.Location = new System.Drawing.Point(8, 187);
            this.etykieta_nip.Name = "etykieta_nip";
            this.etykieta_nip.Text = "NIP:";
            // 
            // nip
            // 
            this.nip.Location = new System.Drawing.Point(200, 184);
            this.nip.Name = "nip";
            this.nip.Size = new System.Drawing.Size(330, 20);
            this.nip.TabIndex = 7;
            // 
            // etykieta_regon
            // 
            this.etykieta_regon.Location = new System.Drawing.Point(8, 213);
            this.etykieta_regon.Name = "etykieta_regon";
            this.etykieta_regon.Text = "REGON:";
            // 
            // regon
            // 
            this.regon.Location = new System.Drawing.Point(200, 210);
            this.regon.Name = "regon";
            this.regon.Size = new System.Drawing.Size(330, 20);
            this.regon.TabIndex = 8;
            // 
            // etykieta_telefon
            // 
            this.etykieta_telefon.Location = new System.Drawing.Point(8, 239);
            this.etykieta_telefon.Name = "etykieta_telefon";
            this.etykieta_telefon.Text = "Telefon:";
            // 
            // telefon
            // 
            this.telefon.Location = new System.Drawing.Point(200, 236);
            this.telefon.Name = "telefon";
            this.telefon.Size = new System.Drawing.Size(330, 20);
            this.telefon.TabIndex = 9;
            // 
            // etykieta_miejsce_dzialalnosci
            // 
            this.etykieta_miejsce_dzialalnosci.Location = new System.Drawing.Point(8, 265);
            this.etykieta_miejsce_dzialalnosci.Name = "etykieta_miejsce_dzialalnosci";
            this.etykieta_miejsce_dzialalnosci.Text = "Miejsce prowadzenia działalności:";
            // 
            // miejsce_dzialalnosci
            // 
            this.miejsce_dzialalnosci.Location = new System.Drawing.Point(200, 262);
            this.miejsce_dzialalnosci.Name = "miejsce_dzialalnosci";
            this.miejsce_dzialalnosci.Size = new System.Drawing.Size(330, 20);
            this.miejsce_dzialalnosci.TabIndex = 10;
            // 
            // etykieta_miasto_oddzialu
            // 
            this.etykieta_miasto_oddzialu.Location = new System.Drawing.Point(8, 291);
            this.etykieta_miasto_oddzialu.Name = "etykieta_miasto_oddzialu";
            this.etykieta_miasto_oddzialu.Text = "Miasto oddziału:";
            // 
            // miasto_oddzialu
            // 
            this.miasto_oddzialu.Location = new System.Drawing.Point(200, 288);
            this.miasto_oddzialu.Name = "miasto_oddzialu";
            this.miasto_oddzialu.Size = new System.Drawing.Size(330, 20);
            this.miasto_oddzialu.TabIndex = 11;
            // 
            // etykieta_rodzaj
            // 
            this.etykieta_rodzaj.Location = new System.Drawing.Point(8, 317);
            this.etykieta_rodzaj.Name = "etykieta_rodzaj";
            this.etykieta_rodzaj.Text = "Rodzaj działalności:";
            // 
            // rodzaj_dzialalnosci
            // 
            this.rodzaj_dzialalnosci.Location = new System.Drawing.Point(200, 314);
            this.rodzaj_dzialalnosci.Name = "rodzaj_dzialalnosci";
            this.rodzaj_dzialalnosci.Size = new System.Drawing.Size(330, 20);
            this.rodzaj_dzialalnosci.TabIndex = 12;
            this.rodzaj_dzialalnosci.Properties.Items.AddRange(new object[] {
            "Stacja demontażu pojazdów",
            "Punkt zbierania pojazdów"});
            this.rodzaj_dzialalnosci.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor;
            // 
            // etykieta_logo
            // 
            this.etykieta_logo.Location = new System.Drawing.Point(8, 31);
            this.etykieta_logo.Name = "etykieta_logo";
            this.etykieta_logo.Text = "Logo firmy (plik):";
            // 
            // logo
            // 
            this.logo.Location = new System.Drawing.Point(200, 28);
            this.logo.Name = "logo";
            this.logo.Size = new System.Drawing.Size(290, 20);
            this.logo.TabIndex = 13;
            // 
            // etykieta_wystawiajacy
            // 
            this.etykieta_wystawiajacy.Location = new System.Drawing.Point(8, 57);
            this.etykieta_wystawiajacy.Name = "etykieta_wystawiajacy";
            this.etykieta_wystawiajacy.Text = "Wystawiający:";
            // 
            // wystawiajacy
            // 
            this.wystawiajacy.Location = new System.Drawing.Point(200, 54);
            this.wystawiajacy.Name = "wystawiajacy";
            this.wystawiajacy.Size = new System.Drawing.Size(330, 20);
            this.wystawiajacy.TabIndex = 14;
            // 
            // etykieta_seria_kompletnych
            // 
            this.etykieta_seria_kompletnych.Location = new System.Drawing.Point(8, 83);
            this.etykieta_seria_kompletnych.Name = "etykieta_seria_kompletnych";
            this.etykieta_seria_kompletnych.Text = "Seria numeracji (kompletne):";
            // 
            // seria_kompletnych
            // 
            this.seria_kompletnych.Location = new System.Drawing.Point(200, 80);
            this.seria_kompletnych.Name = "seria_kompletnych";
            this.seria_kompletnych.Size = new System.Drawing.Size(330, 20);
            this.seria_kompletnych.TabIndex = 15;
            // 
            // etykieta_seria_niekompletnych
            // 
            this.etykieta_seria_niekompletnych.Location = new System.Drawing.Point(8, 109);
            this.etykieta_seria_niekompletnych.Name = "etykieta_seria_niekompletnych";
            this.etykieta_seria_niekompletnych.Text = "Seria numeracji (niekompletne):";
            // 
            // seria_niekompletnych
            // 
            this.seria_niekompletnych.Location = new System.Drawing.Point(200, 106);
            this.seria_niekompletnych.Name = "seria_niekompletnych";
            this.seria_niekompletnych.Size = new System.Drawing.Size(330, 20);
            this.seria_niekompletnych.TabIndex = 16;
            // 
            // etykieta_ilosc
            // 
            this.etykieta_ilosc.Location = new System.Drawing.Point(8, 135);
            this.etykieta_ilosc.Name = "etykieta_ilosc";
            this.etykieta_ilosc.Text = "Ilość wydruków zaświadczenia:";
            // 
            // ilosc_wydrukow
            // 
            this.ilosc_wydrukow.Location = new System.Drawing.Point(200, 132);
            this.ilosc_wydrukow.Name = "ilosc_wydrukow";
            this.ilosc_wydrukow.Size = new System.Drawing.Size(80, 20);
            this.ilosc_wydrukow.TabIndex = 17;
            // 
            // PrzyciskLogo
            // 
            this.PrzyciskLogo.Location = new System.Drawing.Point(494, 28);
            this.PrzyciskLogo.Name = "PrzyciskLogo";
            this.PrzyciskLogo.Size = new System.Drawing.Size(36, 22);
            this.PrzyciskLogo.Text = "...";
            this.PrzyciskLogo.Click += new System.EventHandler(this.PrzyciskLogo_Click);
            // 
            // PrzyciskDaneStacji
            // 
            this.PrzyciskDaneStacji.Location = new System.Drawing.Point(12, 534);
            this.PrzyciskDaneStacji.Name = "PrzyciskDaneStacji";
            this.PrzyciskDaneStacji.Size = new System.Drawing.Size(200, 22);
            this.PrzyciskDaneStacji.Text = "Dane stacji demontażu (umowa)";
            this.PrzyciskDaneStacji.Click += new System.EventHandler(this.PrzyciskDaneStacji_Click);
            // 
            // PrzyciskDecyzja
            // 
            this.PrzyciskDecyzja.Location = new System.Drawing.Point(218, 534);
            this.PrzyciskDecyzja.Name = "PrzyciskDecyzja";
            this.PrzyciskDecyzja.Size = new System.Drawing.Size(160, 22);
            this.PrzyciskDecyzja.Text = "Decyzja (zezwolenie)";
            this.PrzyciskDecyzja.Click += new System.EventHandler(this.PrzyciskDecyzja_Click);
            // 
            // PrzyciskAnuluj
            // 
            this.PrzyciskAnuluj.Appearance.ForeColor = System.Drawing.Color.Red;
            this.PrzyciskAnuluj.Appearance.Options.UseForeColor = true;
            this.PrzyciskAnuluj.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.PrzyciskAnuluj.Location = new System.Drawing.Point(354, 568);
            this.PrzyciskAnuluj.Name = "PrzyciskAnuluj";
            this.PrzyciskAnuluj.Size = new System.Drawing.Size(92, 22);
            this.PrzyciskAnuluj.Text = "Anuluj";
            // 
            // PrzyciskOK
            // 
            this.PrzyciskOK.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.PrzyciskOK.Appearance.Options.UseFont = true;
            this.PrzyciskOK.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.PrzyciskOK.Location = new System.Drawing.Point(454, 568);
            this.PrzyciskOK.Name = "PrzyciskOK";
            this.PrzyciskOK.Size = new System.Drawing.Size(92, 22);
            this.PrzyciskOK.Text = "Zapisz";
            this.PrzyciskOK.Click += new System.EventHandler(this.PrzyciskOK_Click);
            // 
            // grupaPieczatka
            // 
            this.grupaPieczatka.Controls.Add(this.etykieta_nazwa);
            this.grupaPieczatka.Controls.Add(this.nazwa);
            this.grupaPieczatka.Controls.Add(this.etykieta_ulica);
            this.grupaPieczatka.Controls.Add(this.ulica);
            this.grupaPieczatka.Controls.Add(this.etykieta_numer_domu);
            this.grupaPieczatka.Controls.Add(this.numer_domu);
            this.grupaPieczatka.Controls.Add(this.etykieta_lokal);
            this.grupaPieczatka.Controls.Add(this.lokal);
            this.grupaPieczatka.Controls.Add(this.etykieta_kod_pocztowy);
            this.grupaPieczatka.Controls.Add(this.kod_pocztowy);
            this.grupaPieczatka.Controls.Add(this.etykieta_miasto);
            this.grupaPieczatka.Controls.Add(this.miasto);
            this.grupaPieczatka.Controls.Add(this.etykieta_nip);
            this.grupaPieczatka.Controls.Add(this.nip);
            this.grupaPieczatka.Controls.Add(this.etykieta_regon);
            this.grupaPieczatka.Controls.Add(this.regon);
            this.grupaPieczatka.Controls.Add(this.etykieta_telefon);
            this.grupaPieczatka.Controls.Add(this.telefon);
            this.grupaPieczatka.Controls.Add(this.etykieta_miejsce_dzialalnosci);
            this.grupaPieczatka.Controls.Add(this.miejsce_dzialalnosci);
            this.grupaPieczatka.Controls.Add(this.etykieta_miasto_oddzialu);
            this.grupaPieczatka.Controls.Add(this.miasto_oddzialu);
            this.grupaPieczatka.Controls.Add(this.etykieta_rodzaj);
            this.grupaPieczatka.Controls.Add(this.rodzaj_dzialalnosci);
            this.grupaPieczatka.Location = new System.Drawing.Point(12, 12);
            this.grupaPieczatka.Name = "grupaPieczatka";
            this.grupaPieczatka.Size = new System.Drawing.Size(540, 346);
            this.grupaPieczatka.Text = "Dane firmy (pieczątka)";
            // 
            // grupaWydruki
            // 
            this.grupaWydruki.Controls.Add(this.etykieta_logo);
            this.grupaWydruki.Controls.Add(this.logo);
            this.grupaWydruki.Controls.Add(this.etykieta_wystawiajacy);
            this.grupaWydruki.Controls.Add(this.wystawiajacy);
            this.grupaWydruki.Controls.Add(this.etykieta_seria_kompletnych);
            this.grupaWydruki.Controls.Add(this.seria_kompletnych);
            this.grupaWydruki.Controls.Add(this.etykieta_seria_niekompletnych);
            this.grupaWydruki.Controls.Add(this.seria_niekompletnych);
            this.grupaWydruki.Controls.Add(this.etykieta_ilosc);
            this.grupaWydruki.Controls.Add(this.ilosc_wydrukow);
            this.grupaWydruki.Controls.Add(this.PrzyciskLogo);
            this.grupaWydruki.Location = new System.Drawing.Point(12, 364);
            this.grupaWydruki.Name = "grupaWydruki";
            this.grupaWydruki.Size = new System.Drawing.Size(540, 164);
            this.grupaWydruki.Text = "Wydruki i numeracja (%NUMER%, %ROK%, %MIESIAC%)";
            // 
            // DaneStacji_Okno
            // 
            this.AcceptButton = this.PrzyciskOK;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.CancelButton = this.PrzyciskAnuluj;
            this.ClientSize = new System.Drawing.Size(564, 600);
            this.Controls.Add(this.grupaPieczatka);
            this.Controls.Add(this.grupaWydruki);
            this.Controls.Add(this.PrzyciskDaneStacji);
            this.Controls.Add(this.PrzyciskDecyzja);
            this.Controls.Add(this.PrzyciskAnuluj);
            this.Controls.Add(this.PrzyciskOK);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "DaneStacji_Okno";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Ustawienia programu (dane firmy)";
            this.Shown += new System.EventHandler(this.DaneStacji_Okno_Shown);
            this.ResumeLayout(false);
        }

        #endregion

        private DevExpress.XtraEditors.LabelControl etykieta_nazwa;
        private DevExpress.XtraEditors.TextEdit nazwa;
        private DevExpress.XtraEditors.LabelControl etykieta_ulica;
        private DevExpress.XtraEditors.TextEdit ulica;
        private DevExpress.XtraEditors.LabelControl etykieta_numer_domu;
        private DevExpress.XtraEditors.TextEdit numer_domu;
        private DevExpress.XtraEditors.LabelControl etykieta_lokal;
        private DevExpress.XtraEditors.TextEdit lokal;
        private DevExpress.XtraEditors.LabelControl etykieta_kod_pocztowy;
        private DevExpress.XtraEditors.TextEdit kod_pocztowy;
        private DevExpress.XtraEditors.LabelControl etykieta_miasto;
        private DevExpress.XtraEditors.TextEdit miasto;
        private DevExpress.XtraEditors.LabelControl etykieta_nip;
        private DevExpress.XtraEditors.TextEdit nip;
        private DevExpress.XtraEditors.LabelControl etykieta_regon;
        private DevExpress.XtraEditors.TextEdit regon;
        private DevExpress.XtraEditors.LabelControl etykieta_telefon;
        private DevExpress.XtraEditors.TextEdit telefon;
        private DevExpress.XtraEditors.LabelControl etykieta_miejsce_dzialalnosci;
        private DevExpress.XtraEditors.TextEdit miejsce_dzialalnosci;
        private DevExpress.XtraEditors.LabelControl etykieta_miasto_oddzialu;
        private DevExpress.XtraEditors.TextEdit miasto_oddzialu;
        private DevExpress.XtraEditors.LabelControl etykieta_rodzaj;
        private DevExpress.XtraEditors.ComboBoxEdit rodzaj_dzialalnosci;
        private DevExpress.XtraEditors.LabelControl etykieta_logo;
        private DevExpress.XtraEditors.TextEdit logo;
        private DevExpress.XtraEditors.LabelControl etykieta_wystawiajacy;
        private DevExpress.XtraEditors.TextEdit wystawiajacy;
        private DevExpress.XtraEditors.LabelControl etykieta_seria_kompletnych;
        private DevExpress.XtraEditors.TextEdit seria_kompletnych;
        private DevExpress.XtraEditors.LabelControl etykieta_seria_niekompletnych;
        private DevExpress.XtraEditors.TextEdit seria_niekompletnych;
        private DevExpress.XtraEditors.LabelControl etykieta_ilosc;
        private DevExpress.XtraEditors.SpinEdit ilosc_wydrukow;
        private DevExpress.XtraEditors.SimpleButton PrzyciskLogo;
        private DevExpress.XtraEditors.SimpleButton PrzyciskDaneStacji;
        private DevExpress.XtraEditors.SimpleButton PrzyciskDecyzja;
        private DevExpress.XtraEditors.SimpleButton PrzyciskAnuluj;
        private DevExpress.XtraEditors.SimpleButton PrzyciskOK;
        private DevExpress.XtraEditors.GroupControl grupaPieczatka;
        private DevExpress.XtraEditors.GroupControl grupaWydruki;
    }
}
