Partial Class smpsi20010Settings
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TileItemElement1 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement2 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement3 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement4 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement5 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement6 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement7 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement8 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement9 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement10 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement11 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement12 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement13 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement14 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement15 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement16 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement17 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement18 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement19 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement20 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement21 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement22 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement23 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement24 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement25 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement26 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement27 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement28 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement29 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement30 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement31 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement32 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement33 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement34 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement35 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement36 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement37 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement38 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement39 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement40 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement41 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement42 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement43 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement44 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement45 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(smpsi20010Settings))
        Dim TileItemElement46 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement47 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement48 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement49 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement50 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement51 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement52 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement53 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement54 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement55 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement56 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement57 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement58 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement59 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement60 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement61 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement62 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement63 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement64 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement65 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement66 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement67 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement68 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement69 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Me.wzcMain = New DevExpress.XtraWizard.WizardControl()
        Me.WelcomeWizardPage1 = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.lblStep05BrandOutletIntegration = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblStep04SelectSubmissionDay = New DevExpress.XtraEditors.LabelControl()
        Me.lblStep03Question = New DevExpress.XtraEditors.LabelControl()
        Me.lblStep02Question = New DevExpress.XtraEditors.LabelControl()
        Me.lblStep01Question = New DevExpress.XtraEditors.LabelControl()
        Me.lblStep03SelectMall = New DevExpress.XtraEditors.LabelControl()
        Me.lblStep02POSProduct = New DevExpress.XtraEditors.LabelControl()
        Me.lblStep01ProgramAppearance = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.CompletionWizardPage1 = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.wp01GeneralSettings = New DevExpress.XtraWizard.WizardPage()
        Me.tileCtrlAppearance = New DevExpress.XtraEditors.TileControl()
        Me.TileGroup2Style = New DevExpress.XtraEditors.TileGroup()
        Me.TileItem45 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem44 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem2 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem3 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem6 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem7 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem18 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem32 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem39 = New DevExpress.XtraEditors.TileItem()
        Me.TileGroup3Office = New DevExpress.XtraEditors.TileGroup()
        Me.TileItem23 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem24 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem25 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem26 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem27 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem28 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem29 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem30 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem41 = New DevExpress.XtraEditors.TileItem()
        Me.TileGroup4FestivalEnv = New DevExpress.XtraEditors.TileGroup()
        Me.TileItem17 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem16 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem20 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem12 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem19 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem22 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem13 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem14 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem15 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem31 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem33 = New DevExpress.XtraEditors.TileItem()
        Me.TileGroup5Colorful = New DevExpress.XtraEditors.TileGroup()
        Me.TileItem10 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem9 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem1 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem11 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem21 = New DevExpress.XtraEditors.TileItem()
        Me.TileGroup6Misc = New DevExpress.XtraEditors.TileGroup()
        Me.TileItem35 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem36 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem37 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem38 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem34 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem43 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem42 = New DevExpress.XtraEditors.TileItem()
        Me.TileItem40 = New DevExpress.XtraEditors.TileItem()
        Me.wp02ChoosePOSProduct = New DevExpress.XtraWizard.WizardPage()
        Me.tileCtrlPOSProduct = New DevExpress.XtraEditors.TileControl()
        Me.TileGroupSmartPOS = New DevExpress.XtraEditors.TileGroup()
        Me.TileItemSmartPOS = New DevExpress.XtraEditors.TileItem()
        Me.TileGroupTNP = New DevExpress.XtraEditors.TileGroup()
        Me.TileItemTNP = New DevExpress.XtraEditors.TileItem()
        Me.TileGroupTouchSeries = New DevExpress.XtraEditors.TileGroup()
        Me.TileItemTouchPOS = New DevExpress.XtraEditors.TileItem()
        Me.TileItemTouchFNB = New DevExpress.XtraEditors.TileItem()
        Me.TileGroupOneSeries = New DevExpress.XtraEditors.TileGroup()
        Me.TileItemOneEz = New DevExpress.XtraEditors.TileItem()
        Me.TileItemOneFNB = New DevExpress.XtraEditors.TileItem()
        Me.wp03ChooseMallToIntegrate = New DevExpress.XtraWizard.WizardPage()
        Me.tileCtrlMallSelection = New DevExpress.XtraEditors.TileControl()
        Me.TileGroupMallGroup = New DevExpress.XtraEditors.TileGroup()
        Me.TileItemMallPellaNo = New DevExpress.XtraEditors.TileItem()
        Me.TileItemMallEmpireShoppingGallery = New DevExpress.XtraEditors.TileItem()
        Me.TileItemMallTheMines = New DevExpress.XtraEditors.TileItem()
        Me.TileItemMallSungaiWang = New DevExpress.XtraEditors.TileItem()
        Me.TileItemMallQueensBay = New DevExpress.XtraEditors.TileItem()
        Me.TileItemMallParadigm = New DevExpress.XtraEditors.TileItem()
        Me.TileItemGurneyPlaza = New DevExpress.XtraEditors.TileItem()
        Me.TileItemMallKLIA = New DevExpress.XtraEditors.TileItem()
        Me.TileItemJPO = New DevExpress.XtraEditors.TileItem()
        Me.TileItemNEX = New DevExpress.XtraEditors.TileItem()
        Me.TileItemWestCoastPlaza = New DevExpress.XtraEditors.TileItem()
        Me.TileItemNUSentral = New DevExpress.XtraEditors.TileItem()
        Me.TileItemBangsarVillage = New DevExpress.XtraEditors.TileItem()
        Me.TileItemAtriaShoppingGallery = New DevExpress.XtraEditors.TileItem()
        Me.TileItemEastCoastMall = New DevExpress.XtraEditors.TileItem()
        Me.TileItemQuillCityMall = New DevExpress.XtraEditors.TileItem()
        Me.TileItemtheStarling = New DevExpress.XtraEditors.TileItem()
        Me.TileItemRENNOTIXCityMall = New DevExpress.XtraEditors.TileItem()
        Me.TileItemBedokMall = New DevExpress.XtraEditors.TileItem()
        Me.TileItemDesignVillage = New DevExpress.XtraEditors.TileItem()
        Me.wp04DefaultSubmissionDay = New DevExpress.XtraWizard.WizardPage()
        Me.cboSubmissionDate = New System.Windows.Forms.ComboBox()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.wp05BrandOutletSalesIntegration = New DevExpress.XtraWizard.WizardPage()
        Me.tileCtrlBrandSelection = New DevExpress.XtraEditors.TileControl()
        Me.TileGroup3 = New DevExpress.XtraEditors.TileGroup()
        Me.TileItemBrandValmebex = New DevExpress.XtraEditors.TileItem()
        Me.chkEnableBrandOutletSalesIntegration = New DevExpress.XtraEditors.CheckEdit()
        CType(Me.wzcMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wzcMain.SuspendLayout()
        Me.WelcomeWizardPage1.SuspendLayout()
        Me.wp01GeneralSettings.SuspendLayout()
        Me.wp02ChoosePOSProduct.SuspendLayout()
        Me.wp03ChooseMallToIntegrate.SuspendLayout()
        Me.wp04DefaultSubmissionDay.SuspendLayout()
        Me.wp05BrandOutletSalesIntegration.SuspendLayout()
        CType(Me.chkEnableBrandOutletSalesIntegration.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'wzcMain
        '
        Me.wzcMain.Controls.Add(Me.WelcomeWizardPage1)
        Me.wzcMain.Controls.Add(Me.CompletionWizardPage1)
        Me.wzcMain.Controls.Add(Me.wp01GeneralSettings)
        Me.wzcMain.Controls.Add(Me.wp02ChoosePOSProduct)
        Me.wzcMain.Controls.Add(Me.wp03ChooseMallToIntegrate)
        Me.wzcMain.Controls.Add(Me.wp04DefaultSubmissionDay)
        Me.wzcMain.Controls.Add(Me.wp05BrandOutletSalesIntegration)
        Me.wzcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wzcMain.Location = New System.Drawing.Point(0, 0)
        Me.wzcMain.Name = "wzcMain"
        Me.wzcMain.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.WelcomeWizardPage1, Me.wp01GeneralSettings, Me.wp02ChoosePOSProduct, Me.wp03ChooseMallToIntegrate, Me.wp04DefaultSubmissionDay, Me.wp05BrandOutletSalesIntegration, Me.CompletionWizardPage1})
        Me.wzcMain.Size = New System.Drawing.Size(900, 600)
        Me.wzcMain.Text = "Mall & POS Sales Integration Settings"
        Me.wzcMain.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'WelcomeWizardPage1
        '
        Me.WelcomeWizardPage1.Controls.Add(Me.lblStep05BrandOutletIntegration)
        Me.WelcomeWizardPage1.Controls.Add(Me.LabelControl3)
        Me.WelcomeWizardPage1.Controls.Add(Me.LabelControl2)
        Me.WelcomeWizardPage1.Controls.Add(Me.lblStep04SelectSubmissionDay)
        Me.WelcomeWizardPage1.Controls.Add(Me.lblStep03Question)
        Me.WelcomeWizardPage1.Controls.Add(Me.lblStep02Question)
        Me.WelcomeWizardPage1.Controls.Add(Me.lblStep01Question)
        Me.WelcomeWizardPage1.Controls.Add(Me.lblStep03SelectMall)
        Me.WelcomeWizardPage1.Controls.Add(Me.lblStep02POSProduct)
        Me.WelcomeWizardPage1.Controls.Add(Me.lblStep01ProgramAppearance)
        Me.WelcomeWizardPage1.Controls.Add(Me.LabelControl1)
        Me.WelcomeWizardPage1.Name = "WelcomeWizardPage1"
        Me.WelcomeWizardPage1.Size = New System.Drawing.Size(840, 438)
        '
        'lblStep05BrandOutletIntegration
        '
        Me.lblStep05BrandOutletIntegration.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep05BrandOutletIntegration.Location = New System.Drawing.Point(102, 367)
        Me.lblStep05BrandOutletIntegration.Name = "lblStep05BrandOutletIntegration"
        Me.lblStep05BrandOutletIntegration.Size = New System.Drawing.Size(67, 16)
        Me.lblStep05BrandOutletIntegration.TabIndex = 10
        Me.lblStep05BrandOutletIntegration.Text = "Answer 5:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Location = New System.Drawing.Point(79, 342)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(286, 19)
        Me.LabelControl3.TabIndex = 9
        Me.LabelControl3.Text = "5. Brand Outlet Sales Integration Setting"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(79, 278)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(191, 19)
        Me.LabelControl2.TabIndex = 8
        Me.LabelControl2.Text = "4. Default Submission Date"
        '
        'lblStep04SelectSubmissionDay
        '
        Me.lblStep04SelectSubmissionDay.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep04SelectSubmissionDay.Location = New System.Drawing.Point(102, 303)
        Me.lblStep04SelectSubmissionDay.Name = "lblStep04SelectSubmissionDay"
        Me.lblStep04SelectSubmissionDay.Size = New System.Drawing.Size(67, 16)
        Me.lblStep04SelectSubmissionDay.TabIndex = 7
        Me.lblStep04SelectSubmissionDay.Text = "Answer 4:"
        '
        'lblStep03Question
        '
        Me.lblStep03Question.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep03Question.Location = New System.Drawing.Point(79, 212)
        Me.lblStep03Question.Name = "lblStep03Question"
        Me.lblStep03Question.Size = New System.Drawing.Size(405, 19)
        Me.lblStep03Question.TabIndex = 6
        Me.lblStep03Question.Text = "3. Which mall would you like to integrate with your POS?"
        '
        'lblStep02Question
        '
        Me.lblStep02Question.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep02Question.Location = New System.Drawing.Point(79, 145)
        Me.lblStep02Question.Name = "lblStep02Question"
        Me.lblStep02Question.Size = New System.Drawing.Size(330, 19)
        Me.lblStep02Question.TabIndex = 5
        Me.lblStep02Question.Text = "2. Which product you currently using for POS?"
        '
        'lblStep01Question
        '
        Me.lblStep01Question.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep01Question.Location = New System.Drawing.Point(79, 78)
        Me.lblStep01Question.Name = "lblStep01Question"
        Me.lblStep01Question.Size = New System.Drawing.Size(263, 19)
        Me.lblStep01Question.TabIndex = 4
        Me.lblStep01Question.Text = "1. Choose your program appearance."
        '
        'lblStep03SelectMall
        '
        Me.lblStep03SelectMall.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep03SelectMall.Location = New System.Drawing.Point(102, 237)
        Me.lblStep03SelectMall.Name = "lblStep03SelectMall"
        Me.lblStep03SelectMall.Size = New System.Drawing.Size(67, 16)
        Me.lblStep03SelectMall.TabIndex = 3
        Me.lblStep03SelectMall.Text = "Answer 3:"
        '
        'lblStep02POSProduct
        '
        Me.lblStep02POSProduct.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep02POSProduct.Location = New System.Drawing.Point(102, 170)
        Me.lblStep02POSProduct.Name = "lblStep02POSProduct"
        Me.lblStep02POSProduct.Size = New System.Drawing.Size(67, 16)
        Me.lblStep02POSProduct.TabIndex = 2
        Me.lblStep02POSProduct.Text = "Answer 2:"
        '
        'lblStep01ProgramAppearance
        '
        Me.lblStep01ProgramAppearance.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep01ProgramAppearance.Location = New System.Drawing.Point(102, 103)
        Me.lblStep01ProgramAppearance.Name = "lblStep01ProgramAppearance"
        Me.lblStep01ProgramAppearance.Size = New System.Drawing.Size(67, 16)
        Me.lblStep01ProgramAppearance.TabIndex = 1
        Me.lblStep01ProgramAppearance.Text = "Answer 1:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(39, 28)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(569, 25)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "The wizard will guide you to configure the program settings."
        '
        'CompletionWizardPage1
        '
        Me.CompletionWizardPage1.Name = "CompletionWizardPage1"
        Me.CompletionWizardPage1.Size = New System.Drawing.Size(840, 438)
        Me.CompletionWizardPage1.Text = "Completing the Wizard"
        '
        'wp01GeneralSettings
        '
        Me.wp01GeneralSettings.Controls.Add(Me.tileCtrlAppearance)
        Me.wp01GeneralSettings.Name = "wp01GeneralSettings"
        Me.wp01GeneralSettings.Size = New System.Drawing.Size(840, 438)
        Me.wp01GeneralSettings.Text = "1. Choose your program appearance."
        '
        'tileCtrlAppearance
        '
        Me.tileCtrlAppearance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tileCtrlAppearance.Groups.Add(Me.TileGroup2Style)
        Me.tileCtrlAppearance.Groups.Add(Me.TileGroup3Office)
        Me.tileCtrlAppearance.Groups.Add(Me.TileGroup4FestivalEnv)
        Me.tileCtrlAppearance.Groups.Add(Me.TileGroup5Colorful)
        Me.tileCtrlAppearance.Groups.Add(Me.TileGroup6Misc)
        Me.tileCtrlAppearance.Location = New System.Drawing.Point(0, 0)
        Me.tileCtrlAppearance.MaxId = 91
        Me.tileCtrlAppearance.Name = "tileCtrlAppearance"
        Me.tileCtrlAppearance.ScrollMode = DevExpress.XtraEditors.TileControlScrollMode.ScrollButtons
        Me.tileCtrlAppearance.ShowGroupText = True
        Me.tileCtrlAppearance.Size = New System.Drawing.Size(840, 438)
        Me.tileCtrlAppearance.TabIndex = 1
        Me.tileCtrlAppearance.Text = "TileControl1"
        '
        'TileGroup2Style
        '
        Me.TileGroup2Style.Items.Add(Me.TileItem45)
        Me.TileGroup2Style.Items.Add(Me.TileItem44)
        Me.TileGroup2Style.Items.Add(Me.TileItem2)
        Me.TileGroup2Style.Items.Add(Me.TileItem3)
        Me.TileGroup2Style.Items.Add(Me.TileItem6)
        Me.TileGroup2Style.Items.Add(Me.TileItem7)
        Me.TileGroup2Style.Items.Add(Me.TileItem18)
        Me.TileGroup2Style.Items.Add(Me.TileItem32)
        Me.TileGroup2Style.Items.Add(Me.TileItem39)
        Me.TileGroup2Style.Name = "TileGroup2Style"
        Me.TileGroup2Style.Text = "Style"
        '
        'TileItem45
        '
        Me.TileItem45.AppearanceItem.Normal.BackColor = System.Drawing.Color.Black
        Me.TileItem45.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem45.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem45.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement1.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.metro_dark_16x16
        TileItemElement1.Text = "Metropolis Dark"
        Me.TileItem45.Elements.Add(TileItemElement1)
        Me.TileItem45.Id = 90
        Me.TileItem45.Name = "TileItem45"
        '
        'TileItem44
        '
        Me.TileItem44.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem44.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement2.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.metro_light_16x16
        TileItemElement2.Text = "Metropolis"
        Me.TileItem44.Elements.Add(TileItemElement2)
        Me.TileItem44.Id = 89
        Me.TileItem44.Name = "TileItem44"
        '
        'TileItem2
        '
        Me.TileItem2.AppearanceItem.Normal.BackColor = System.Drawing.Color.LightSeaGreen
        Me.TileItem2.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem2.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem2.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement3.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Money_Twins___16x16
        TileItemElement3.Text = "Money Twins"
        Me.TileItem2.Elements.Add(TileItemElement3)
        Me.TileItem2.Id = 47
        Me.TileItem2.Name = "TileItem2"
        '
        'TileItem3
        '
        Me.TileItem3.AppearanceItem.Normal.BackColor = System.Drawing.Color.Purple
        Me.TileItem3.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem3.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem3.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement4.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Lilian___16x16
        TileItemElement4.Text = "Lilian"
        Me.TileItem3.Elements.Add(TileItemElement4)
        Me.TileItem3.Id = 48
        Me.TileItem3.Name = "TileItem3"
        '
        'TileItem6
        '
        Me.TileItem6.AppearanceItem.Normal.BackColor = System.Drawing.Color.Olive
        Me.TileItem6.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem6.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem6.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement5.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Asphalt_World___16x16
        TileItemElement5.Text = "The Asphalt World"
        Me.TileItem6.Elements.Add(TileItemElement5)
        Me.TileItem6.Id = 51
        Me.TileItem6.Name = "TileItem6"
        '
        'TileItem7
        '
        Me.TileItem7.AppearanceItem.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TileItem7.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem7.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem7.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement6.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.iMaginary___16x16
        TileItemElement6.Text = "iMaginary"
        Me.TileItem7.Elements.Add(TileItemElement6)
        Me.TileItem7.Id = 52
        Me.TileItem7.Name = "TileItem7"
        '
        'TileItem18
        '
        Me.TileItem18.AppearanceItem.Normal.BackColor = System.Drawing.Color.Gray
        Me.TileItem18.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem18.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem18.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement7.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.McSkin___16x16
        TileItemElement7.Text = "McSkin"
        Me.TileItem18.Elements.Add(TileItemElement7)
        Me.TileItem18.Id = 63
        Me.TileItem18.Name = "TileItem18"
        '
        'TileItem32
        '
        Me.TileItem32.AppearanceItem.Normal.BackColor = System.Drawing.Color.Silver
        Me.TileItem32.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem32.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem32.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement8.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.DevExpress_2010_Style___16x16
        TileItemElement8.Text = "DevExpress Style"
        Me.TileItem32.Elements.Add(TileItemElement8)
        Me.TileItem32.Id = 77
        Me.TileItem32.Name = "TileItem32"
        '
        'TileItem39
        '
        Me.TileItem39.AppearanceItem.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TileItem39.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem39.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem39.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement9.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.DevExpress_Dark
        TileItemElement9.Text = "DevExpress Dark Style"
        Me.TileItem39.Elements.Add(TileItemElement9)
        Me.TileItem39.Id = 84
        Me.TileItem39.Name = "TileItem39"
        '
        'TileGroup3Office
        '
        Me.TileGroup3Office.Items.Add(Me.TileItem23)
        Me.TileGroup3Office.Items.Add(Me.TileItem24)
        Me.TileGroup3Office.Items.Add(Me.TileItem25)
        Me.TileGroup3Office.Items.Add(Me.TileItem26)
        Me.TileGroup3Office.Items.Add(Me.TileItem27)
        Me.TileGroup3Office.Items.Add(Me.TileItem28)
        Me.TileGroup3Office.Items.Add(Me.TileItem29)
        Me.TileGroup3Office.Items.Add(Me.TileItem30)
        Me.TileGroup3Office.Items.Add(Me.TileItem41)
        Me.TileGroup3Office.Name = "TileGroup3Office"
        Me.TileGroup3Office.Text = "Office"
        '
        'TileItem23
        '
        Me.TileItem23.AppearanceItem.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TileItem23.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem23.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem23.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement10.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Office_2007_Blue___16x16
        TileItemElement10.Text = "Office 2007 Blue"
        Me.TileItem23.Elements.Add(TileItemElement10)
        Me.TileItem23.Id = 68
        Me.TileItem23.Name = "TileItem23"
        '
        'TileItem24
        '
        Me.TileItem24.AppearanceItem.Normal.BackColor = System.Drawing.Color.Black
        Me.TileItem24.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem24.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem24.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement11.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Office_2007_Black___16x16
        TileItemElement11.Text = "Office 2007 Black"
        Me.TileItem24.Elements.Add(TileItemElement11)
        Me.TileItem24.Id = 69
        Me.TileItem24.Name = "TileItem24"
        '
        'TileItem25
        '
        Me.TileItem25.AppearanceItem.Normal.BackColor = System.Drawing.Color.Silver
        Me.TileItem25.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem25.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem25.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement12.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Office_2007_Silver___16x16
        TileItemElement12.Text = "Office 2007 Silver"
        Me.TileItem25.Elements.Add(TileItemElement12)
        Me.TileItem25.Id = 70
        Me.TileItem25.Name = "TileItem25"
        '
        'TileItem26
        '
        Me.TileItem26.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem26.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement13.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Office_2007_Green___16x16
        TileItemElement13.Text = "Office 2007 Green"
        Me.TileItem26.Elements.Add(TileItemElement13)
        Me.TileItem26.Id = 71
        Me.TileItem26.Name = "TileItem26"
        '
        'TileItem27
        '
        Me.TileItem27.AppearanceItem.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TileItem27.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem27.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem27.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement14.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Office_2007_Pink___16x16
        TileItemElement14.Text = "Office 2007 Pink"
        Me.TileItem27.Elements.Add(TileItemElement14)
        Me.TileItem27.Id = 72
        Me.TileItem27.Name = "TileItem27"
        '
        'TileItem28
        '
        Me.TileItem28.AppearanceItem.Normal.BackColor = System.Drawing.Color.Black
        Me.TileItem28.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem28.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem28.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement15.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Office_2010_Black___16x16
        TileItemElement15.Text = "Office 2010 Black"
        Me.TileItem28.Elements.Add(TileItemElement15)
        Me.TileItem28.Id = 73
        Me.TileItem28.Name = "TileItem28"
        '
        'TileItem29
        '
        Me.TileItem29.AppearanceItem.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TileItem29.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem29.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem29.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement16.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Office_2010_Blue___16x16
        TileItemElement16.Text = "Office 2010 Blue"
        Me.TileItem29.Elements.Add(TileItemElement16)
        Me.TileItem29.Id = 74
        Me.TileItem29.Name = "TileItem29"
        '
        'TileItem30
        '
        Me.TileItem30.AppearanceItem.Normal.BackColor = System.Drawing.Color.Gray
        Me.TileItem30.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem30.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem30.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement17.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Office_2010_Silver___16x16
        TileItemElement17.Text = "Office 2010 Silver"
        Me.TileItem30.Elements.Add(TileItemElement17)
        Me.TileItem30.Id = 75
        Me.TileItem30.Name = "TileItem30"
        '
        'TileItem41
        '
        Me.TileItem41.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem41.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement18.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Office2013_16x16
        TileItemElement18.Text = "Office 2013"
        Me.TileItem41.Elements.Add(TileItemElement18)
        Me.TileItem41.Id = 86
        Me.TileItem41.Name = "TileItem41"
        '
        'TileGroup4FestivalEnv
        '
        Me.TileGroup4FestivalEnv.Items.Add(Me.TileItem17)
        Me.TileGroup4FestivalEnv.Items.Add(Me.TileItem16)
        Me.TileGroup4FestivalEnv.Items.Add(Me.TileItem20)
        Me.TileGroup4FestivalEnv.Items.Add(Me.TileItem12)
        Me.TileGroup4FestivalEnv.Items.Add(Me.TileItem19)
        Me.TileGroup4FestivalEnv.Items.Add(Me.TileItem22)
        Me.TileGroup4FestivalEnv.Items.Add(Me.TileItem13)
        Me.TileGroup4FestivalEnv.Items.Add(Me.TileItem14)
        Me.TileGroup4FestivalEnv.Items.Add(Me.TileItem15)
        Me.TileGroup4FestivalEnv.Items.Add(Me.TileItem31)
        Me.TileGroup4FestivalEnv.Items.Add(Me.TileItem33)
        Me.TileGroup4FestivalEnv.Name = "TileGroup4FestivalEnv"
        Me.TileGroup4FestivalEnv.Text = "Festival & Environment"
        '
        'TileItem17
        '
        Me.TileItem17.AppearanceItem.Normal.BackColor = System.Drawing.Color.Maroon
        Me.TileItem17.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem17.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem17.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement19.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Valentine___16x16
        TileItemElement19.Text = "Valentine"
        Me.TileItem17.Elements.Add(TileItemElement19)
        Me.TileItem17.Id = 62
        Me.TileItem17.Name = "TileItem17"
        '
        'TileItem16
        '
        Me.TileItem16.AppearanceItem.Normal.BackColor = System.Drawing.Color.Navy
        Me.TileItem16.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem16.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem16.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement20.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Xmas___16x16
        TileItemElement20.Text = "Xmas 2008 Blue"
        Me.TileItem16.Elements.Add(TileItemElement20)
        Me.TileItem16.Id = 61
        Me.TileItem16.Name = "TileItem16"
        '
        'TileItem20
        '
        Me.TileItem20.AppearanceItem.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TileItem20.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem20.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem20.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement21.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Pumpkin___16x16
        TileItemElement21.Text = "Pumpkin"
        Me.TileItem20.Elements.Add(TileItemElement21)
        Me.TileItem20.Id = 65
        Me.TileItem20.Name = "TileItem20"
        '
        'TileItem12
        '
        Me.TileItem12.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem12.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement22.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Liqiud_Sky___16x16
        TileItemElement22.Text = "Liquid Sky"
        Me.TileItem12.Elements.Add(TileItemElement22)
        Me.TileItem12.Id = 57
        Me.TileItem12.Name = "TileItem12"
        '
        'TileItem19
        '
        Me.TileItem19.AppearanceItem.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TileItem19.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem19.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem19.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement23.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Summer___16x16
        TileItemElement23.Text = "Summer 2008"
        Me.TileItem19.Elements.Add(TileItemElement23)
        Me.TileItem19.Id = 64
        Me.TileItem19.Name = "TileItem19"
        '
        'TileItem22
        '
        Me.TileItem22.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem22.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement24.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.London_Liquid_Sky___16x16
        TileItemElement24.Text = "Springtime"
        Me.TileItem22.Elements.Add(TileItemElement24)
        Me.TileItem22.Id = 67
        Me.TileItem22.Name = "TileItem22"
        '
        'TileItem13
        '
        Me.TileItem13.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem13.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement25.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.London_Liquid_Sky___16x16
        TileItemElement25.Text = "London Liquid Sky"
        Me.TileItem13.Elements.Add(TileItemElement25)
        Me.TileItem13.Id = 58
        Me.TileItem13.Name = "TileItem13"
        '
        'TileItem14
        '
        Me.TileItem14.AppearanceItem.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TileItem14.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem14.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem14.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement26.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Glass_Oceans___16x16
        TileItemElement26.Text = "Glass Oceans"
        Me.TileItem14.Elements.Add(TileItemElement26)
        Me.TileItem14.Id = 59
        Me.TileItem14.Name = "TileItem14"
        '
        'TileItem15
        '
        Me.TileItem15.AppearanceItem.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TileItem15.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem15.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem15.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement27.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Stardust___16x16
        TileItemElement27.Text = "Stardust"
        Me.TileItem15.Elements.Add(TileItemElement27)
        Me.TileItem15.Id = 60
        Me.TileItem15.Name = "TileItem15"
        '
        'TileItem31
        '
        Me.TileItem31.AppearanceItem.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TileItem31.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem31.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem31.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement28.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Darkroom___16x16
        TileItemElement28.Text = "Darkroom"
        Me.TileItem31.Elements.Add(TileItemElement28)
        Me.TileItem31.Id = 76
        Me.TileItem31.Name = "TileItem31"
        '
        'TileItem33
        '
        Me.TileItem33.AppearanceItem.Normal.BackColor = System.Drawing.Color.Gray
        Me.TileItem33.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem33.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem33.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement29.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Foggy___16x16
        TileItemElement29.Text = "Foggy"
        Me.TileItem33.Elements.Add(TileItemElement29)
        Me.TileItem33.Id = 78
        Me.TileItem33.Name = "TileItem33"
        '
        'TileGroup5Colorful
        '
        Me.TileGroup5Colorful.Items.Add(Me.TileItem10)
        Me.TileGroup5Colorful.Items.Add(Me.TileItem9)
        Me.TileGroup5Colorful.Items.Add(Me.TileItem1)
        Me.TileGroup5Colorful.Items.Add(Me.TileItem11)
        Me.TileGroup5Colorful.Items.Add(Me.TileItem21)
        Me.TileGroup5Colorful.Name = "TileGroup5Colorful"
        Me.TileGroup5Colorful.Text = "Colorful"
        '
        'TileItem10
        '
        Me.TileItem10.AppearanceItem.Normal.BackColor = System.Drawing.Color.Navy
        Me.TileItem10.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem10.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem10.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement30.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Blue___16x16
        TileItemElement30.Text = "Blue"
        Me.TileItem10.Elements.Add(TileItemElement30)
        Me.TileItem10.Id = 55
        Me.TileItem10.Name = "TileItem10"
        '
        'TileItem9
        '
        Me.TileItem9.AppearanceItem.Normal.BackColor = System.Drawing.Color.Black
        Me.TileItem9.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem9.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem9.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement31.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Black___16x16
        TileItemElement31.Text = "Black"
        Me.TileItem9.Elements.Add(TileItemElement31)
        Me.TileItem9.Id = 54
        Me.TileItem9.Name = "TileItem9"
        '
        'TileItem1
        '
        Me.TileItem1.AppearanceItem.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TileItem1.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem1.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem1.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement32.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Caramel___16x16
        TileItemElement32.Text = "Caramel"
        Me.TileItem1.Elements.Add(TileItemElement32)
        Me.TileItem1.Id = 46
        Me.TileItem1.Name = "TileItem1"
        '
        'TileItem11
        '
        Me.TileItem11.AppearanceItem.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TileItem11.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem11.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem11.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement33.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Coffee___16x16
        TileItemElement33.Text = "Coffee"
        Me.TileItem11.Elements.Add(TileItemElement33)
        Me.TileItem11.Id = 56
        Me.TileItem11.Name = "TileItem11"
        '
        'TileItem21
        '
        Me.TileItem21.AppearanceItem.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TileItem21.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem21.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem21.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement34.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Dark_Side___16x16
        TileItemElement34.Text = "Dark Side"
        Me.TileItem21.Elements.Add(TileItemElement34)
        Me.TileItem21.Id = 66
        Me.TileItem21.Name = "TileItem21"
        '
        'TileGroup6Misc
        '
        Me.TileGroup6Misc.Items.Add(Me.TileItem35)
        Me.TileGroup6Misc.Items.Add(Me.TileItem36)
        Me.TileGroup6Misc.Items.Add(Me.TileItem37)
        Me.TileGroup6Misc.Items.Add(Me.TileItem38)
        Me.TileGroup6Misc.Items.Add(Me.TileItem34)
        Me.TileGroup6Misc.Items.Add(Me.TileItem43)
        Me.TileGroup6Misc.Items.Add(Me.TileItem42)
        Me.TileGroup6Misc.Items.Add(Me.TileItem40)
        Me.TileGroup6Misc.Name = "TileGroup6Misc"
        Me.TileGroup6Misc.Text = "Misc"
        '
        'TileItem35
        '
        Me.TileItem35.AppearanceItem.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TileItem35.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem35.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem35.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement35.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Seven___16x16
        TileItemElement35.Text = "Seven"
        Me.TileItem35.Elements.Add(TileItemElement35)
        Me.TileItem35.Id = 80
        Me.TileItem35.Name = "TileItem35"
        '
        'TileItem36
        '
        Me.TileItem36.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem36.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement36.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Seven_Classic___16x16
        TileItemElement36.Text = "Seven Classic"
        Me.TileItem36.Elements.Add(TileItemElement36)
        Me.TileItem36.Id = 81
        Me.TileItem36.Name = "TileItem36"
        '
        'TileItem37
        '
        Me.TileItem37.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem37.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement37.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Sharp___16x16
        TileItemElement37.Text = "Sharp"
        Me.TileItem37.Elements.Add(TileItemElement37)
        Me.TileItem37.Id = 82
        Me.TileItem37.Name = "TileItem37"
        '
        'TileItem38
        '
        Me.TileItem38.AppearanceItem.Normal.BackColor = System.Drawing.Color.Gray
        Me.TileItem38.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem38.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem38.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement38.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Sharp_Plus___16x16
        TileItemElement38.Text = "Sharp Plus"
        Me.TileItem38.Elements.Add(TileItemElement38)
        Me.TileItem38.Id = 83
        Me.TileItem38.Name = "TileItem38"
        '
        'TileItem34
        '
        Me.TileItem34.AppearanceItem.Normal.BackColor = System.Drawing.Color.Black
        Me.TileItem34.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem34.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem34.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement39.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.High_Contrast___16x16
        TileItemElement39.Text = "High Contrast"
        Me.TileItem34.Elements.Add(TileItemElement39)
        Me.TileItem34.Id = 79
        Me.TileItem34.Name = "TileItem34"
        '
        'TileItem43
        '
        Me.TileItem43.AppearanceItem.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TileItem43.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem43.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem43.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement40.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Blueprint
        TileItemElement40.Text = "Blueprint"
        Me.TileItem43.Elements.Add(TileItemElement40)
        Me.TileItem43.Id = 88
        Me.TileItem43.Name = "TileItem43"
        '
        'TileItem42
        '
        Me.TileItem42.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem42.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement41.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Whiteprint
        TileItemElement41.Text = "Whiteprint"
        Me.TileItem42.Elements.Add(TileItemElement41)
        Me.TileItem42.Id = 87
        Me.TileItem42.Name = "TileItem42"
        '
        'TileItem40
        '
        Me.TileItem40.AppearanceItem.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TileItem40.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItem40.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItem40.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement42.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.VS2010___16x16
        TileItemElement42.Text = "VS2010"
        Me.TileItem40.Elements.Add(TileItemElement42)
        Me.TileItem40.Id = 85
        Me.TileItem40.Name = "TileItem40"
        '
        'wp02ChoosePOSProduct
        '
        Me.wp02ChoosePOSProduct.Controls.Add(Me.tileCtrlPOSProduct)
        Me.wp02ChoosePOSProduct.Name = "wp02ChoosePOSProduct"
        Me.wp02ChoosePOSProduct.Size = New System.Drawing.Size(840, 438)
        Me.wp02ChoosePOSProduct.Text = "2. Which product you currently using for POS?"
        '
        'tileCtrlPOSProduct
        '
        Me.tileCtrlPOSProduct.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tileCtrlPOSProduct.Groups.Add(Me.TileGroupSmartPOS)
        Me.tileCtrlPOSProduct.Groups.Add(Me.TileGroupTNP)
        Me.tileCtrlPOSProduct.Groups.Add(Me.TileGroupTouchSeries)
        Me.tileCtrlPOSProduct.Groups.Add(Me.TileGroupOneSeries)
        Me.tileCtrlPOSProduct.Location = New System.Drawing.Point(0, 0)
        Me.tileCtrlPOSProduct.Name = "tileCtrlPOSProduct"
        Me.tileCtrlPOSProduct.ScrollMode = DevExpress.XtraEditors.TileControlScrollMode.ScrollButtons
        Me.tileCtrlPOSProduct.ShowGroupText = True
        Me.tileCtrlPOSProduct.Size = New System.Drawing.Size(840, 438)
        Me.tileCtrlPOSProduct.TabIndex = 0
        Me.tileCtrlPOSProduct.Text = "TileControl1"
        '
        'TileGroupSmartPOS
        '
        Me.TileGroupSmartPOS.Items.Add(Me.TileItemSmartPOS)
        Me.TileGroupSmartPOS.Name = "TileGroupSmartPOS"
        Me.TileGroupSmartPOS.Text = "1st Generation POS"
        '
        'TileItemSmartPOS
        '
        Me.TileItemSmartPOS.BackgroundImage = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Product_SmartPOS
        Me.TileItemSmartPOS.BackgroundImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TileItemElement43.Appearance.Normal.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TileItemElement43.Appearance.Normal.Options.UseFont = True
        TileItemElement43.Text = "Smart POS"
        TileItemElement43.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomLeft
        Me.TileItemSmartPOS.Elements.Add(TileItemElement43)
        Me.TileItemSmartPOS.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemSmartPOS.Name = "TileItemSmartPOS"
        '
        'TileGroupTNP
        '
        Me.TileGroupTNP.Items.Add(Me.TileItemTNP)
        Me.TileGroupTNP.Name = "TileGroupTNP"
        Me.TileGroupTNP.Text = "2nd Generation POS"
        '
        'TileItemTNP
        '
        Me.TileItemTNP.AppearanceItem.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TileItemTNP.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItemTNP.BackgroundImage = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Product_TNP
        Me.TileItemTNP.BackgroundImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.ZoomInside
        TileItemElement44.Appearance.Normal.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TileItemElement44.Appearance.Normal.Options.UseFont = True
        TileItemElement44.Text = "Touch N POS"
        TileItemElement44.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomLeft
        Me.TileItemTNP.Elements.Add(TileItemElement44)
        Me.TileItemTNP.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemTNP.Name = "TileItemTNP"
        '
        'TileGroupTouchSeries
        '
        Me.TileGroupTouchSeries.Items.Add(Me.TileItemTouchPOS)
        Me.TileGroupTouchSeries.Items.Add(Me.TileItemTouchFNB)
        Me.TileGroupTouchSeries.Name = "TileGroupTouchSeries"
        Me.TileGroupTouchSeries.Text = "Touch Series"
        '
        'TileItemTouchPOS
        '
        Me.TileItemTouchPOS.AppearanceItem.Normal.BackColor = System.Drawing.Color.Maroon
        Me.TileItemTouchPOS.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItemTouchPOS.BackgroundImage = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Product_TouchPOS
        Me.TileItemTouchPOS.BackgroundImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Stretch
        TileItemElement45.Appearance.Normal.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TileItemElement45.Appearance.Normal.Options.UseFont = True
        TileItemElement45.Text = "TouchPOS"
        TileItemElement45.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomLeft
        Me.TileItemTouchPOS.Elements.Add(TileItemElement45)
        Me.TileItemTouchPOS.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemTouchPOS.Name = "TileItemTouchPOS"
        '
        'TileItemTouchFNB
        '
        Me.TileItemTouchFNB.AppearanceItem.Normal.BackColor = System.Drawing.Color.Maroon
        Me.TileItemTouchFNB.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItemTouchFNB.BackgroundImage = CType(resources.GetObject("TileItemTouchFNB.BackgroundImage"), System.Drawing.Image)
        Me.TileItemTouchFNB.BackgroundImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        Me.TileItemTouchFNB.BackgroundImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Stretch
        TileItemElement46.Appearance.Normal.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TileItemElement46.Appearance.Normal.Options.UseFont = True
        TileItemElement46.Text = "TouchF&B"
        TileItemElement46.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomLeft
        Me.TileItemTouchFNB.Elements.Add(TileItemElement46)
        Me.TileItemTouchFNB.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemTouchFNB.Name = "TileItemTouchFNB"
        '
        'TileGroupOneSeries
        '
        Me.TileGroupOneSeries.Items.Add(Me.TileItemOneEz)
        Me.TileGroupOneSeries.Items.Add(Me.TileItemOneFNB)
        Me.TileGroupOneSeries.Name = "TileGroupOneSeries"
        Me.TileGroupOneSeries.Text = "One Series"
        '
        'TileItemOneEz
        '
        Me.TileItemOneEz.AppearanceItem.Normal.BackColor = System.Drawing.Color.Navy
        Me.TileItemOneEz.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItemOneEz.BackgroundImage = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Product_OneEZ
        Me.TileItemOneEz.BackgroundImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Stretch
        TileItemElement47.Appearance.Normal.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TileItemElement47.Appearance.Normal.Options.UseFont = True
        TileItemElement47.Text = "OneEz"
        TileItemElement47.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomLeft
        Me.TileItemOneEz.Elements.Add(TileItemElement47)
        Me.TileItemOneEz.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemOneEz.Name = "TileItemOneEz"
        '
        'TileItemOneFNB
        '
        Me.TileItemOneFNB.AppearanceItem.Normal.BackColor = System.Drawing.Color.Navy
        Me.TileItemOneFNB.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItemOneFNB.AppearanceItem.Normal.Options.UseBackColor = True
        Me.TileItemOneFNB.AppearanceItem.Normal.Options.UseFont = True
        Me.TileItemOneFNB.BackgroundImage = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Product_OneFNB
        Me.TileItemOneFNB.BackgroundImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Stretch
        TileItemElement48.Text = "OneF&B"
        TileItemElement48.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomLeft
        Me.TileItemOneFNB.Elements.Add(TileItemElement48)
        Me.TileItemOneFNB.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemOneFNB.Name = "TileItemOneFNB"
        '
        'wp03ChooseMallToIntegrate
        '
        Me.wp03ChooseMallToIntegrate.Controls.Add(Me.tileCtrlMallSelection)
        Me.wp03ChooseMallToIntegrate.Name = "wp03ChooseMallToIntegrate"
        Me.wp03ChooseMallToIntegrate.Size = New System.Drawing.Size(840, 438)
        Me.wp03ChooseMallToIntegrate.Text = "3. Which mall would you like to integrate with your POS?"
        '
        'tileCtrlMallSelection
        '
        Me.tileCtrlMallSelection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tileCtrlMallSelection.Groups.Add(Me.TileGroupMallGroup)
        Me.tileCtrlMallSelection.Location = New System.Drawing.Point(0, 0)
        Me.tileCtrlMallSelection.MaxId = 21
        Me.tileCtrlMallSelection.Name = "tileCtrlMallSelection"
        Me.tileCtrlMallSelection.Position = 1748
        Me.tileCtrlMallSelection.ScrollMode = DevExpress.XtraEditors.TileControlScrollMode.ScrollButtons
        Me.tileCtrlMallSelection.ShowGroupText = True
        Me.tileCtrlMallSelection.Size = New System.Drawing.Size(840, 438)
        Me.tileCtrlMallSelection.TabIndex = 0
        Me.tileCtrlMallSelection.Text = "TileControl1"
        '
        'TileGroupMallGroup
        '
        Me.TileGroupMallGroup.Items.Add(Me.TileItemMallPellaNo)
        Me.TileGroupMallGroup.Items.Add(Me.TileItemMallEmpireShoppingGallery)
        Me.TileGroupMallGroup.Items.Add(Me.TileItemMallTheMines)
        Me.TileGroupMallGroup.Items.Add(Me.TileItemMallSungaiWang)
        Me.TileGroupMallGroup.Items.Add(Me.TileItemMallQueensBay)
        Me.TileGroupMallGroup.Items.Add(Me.TileItemMallParadigm)
        Me.TileGroupMallGroup.Items.Add(Me.TileItemGurneyPlaza)
        Me.TileGroupMallGroup.Items.Add(Me.TileItemMallKLIA)
        Me.TileGroupMallGroup.Items.Add(Me.TileItemJPO)
        Me.TileGroupMallGroup.Items.Add(Me.TileItemNEX)
        Me.TileGroupMallGroup.Items.Add(Me.TileItemWestCoastPlaza)
        Me.TileGroupMallGroup.Items.Add(Me.TileItemNUSentral)
        Me.TileGroupMallGroup.Items.Add(Me.TileItemBangsarVillage)
        Me.TileGroupMallGroup.Items.Add(Me.TileItemAtriaShoppingGallery)
        Me.TileGroupMallGroup.Items.Add(Me.TileItemEastCoastMall)
        Me.TileGroupMallGroup.Items.Add(Me.TileItemQuillCityMall)
        Me.TileGroupMallGroup.Items.Add(Me.TileItemtheStarling)
        Me.TileGroupMallGroup.Items.Add(Me.TileItemRENNOTIXCityMall)
        Me.TileGroupMallGroup.Items.Add(Me.TileItemBedokMall)
        Me.TileGroupMallGroup.Items.Add(Me.TileItemDesignVillage)
        Me.TileGroupMallGroup.Name = "TileGroupMallGroup"
        Me.TileGroupMallGroup.Text = "Available Malls for Integration (Scroll horizontally to view more)"
        '
        'TileItemMallPellaNo
        '
        Me.TileItemMallPellaNo.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItemMallPellaNo.AppearanceItem.Normal.Options.UseFont = True
        Me.TileItemMallPellaNo.BackgroundImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Stretch
        TileItemElement49.Appearance.Normal.ForeColor = System.Drawing.Color.Black
        TileItemElement49.Appearance.Normal.Options.UseForeColor = True
        TileItemElement49.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.PellaNo05
        TileItemElement49.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileItemElement49.Text = "PellaNo"
        TileItemElement49.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopCenter
        Me.TileItemMallPellaNo.Elements.Add(TileItemElement49)
        Me.TileItemMallPellaNo.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemMallPellaNo.Name = "TileItemMallPellaNo"
        '
        'TileItemMallEmpireShoppingGallery
        '
        Me.TileItemMallEmpireShoppingGallery.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItemMallEmpireShoppingGallery.AppearanceItem.Normal.Options.UseFont = True
        Me.TileItemMallEmpireShoppingGallery.BackgroundImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Stretch
        TileItemElement50.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.EmpireShoppingGallery01
        TileItemElement50.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileItemElement50.Text = "Empire Shopping Gallery"
        TileItemElement50.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopCenter
        Me.TileItemMallEmpireShoppingGallery.Elements.Add(TileItemElement50)
        Me.TileItemMallEmpireShoppingGallery.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemMallEmpireShoppingGallery.Name = "TileItemMallEmpireShoppingGallery"
        '
        'TileItemMallTheMines
        '
        Me.TileItemMallTheMines.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItemMallTheMines.AppearanceItem.Normal.Options.UseFont = True
        Me.TileItemMallTheMines.BackgroundImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Stretch
        TileItemElement51.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.TheMines01
        TileItemElement51.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileItemElement51.Text = "The Mines"
        TileItemElement51.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopCenter
        Me.TileItemMallTheMines.Elements.Add(TileItemElement51)
        Me.TileItemMallTheMines.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemMallTheMines.Name = "TileItemMallTheMines"
        '
        'TileItemMallSungaiWang
        '
        Me.TileItemMallSungaiWang.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItemMallSungaiWang.AppearanceItem.Normal.Options.UseFont = True
        Me.TileItemMallSungaiWang.BackgroundImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Stretch
        TileItemElement52.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.SungeiWangPlaza04
        TileItemElement52.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileItemElement52.Text = "Sungei Wang Plaza"
        TileItemElement52.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopCenter
        Me.TileItemMallSungaiWang.Elements.Add(TileItemElement52)
        Me.TileItemMallSungaiWang.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemMallSungaiWang.Name = "TileItemMallSungaiWang"
        '
        'TileItemMallQueensBay
        '
        Me.TileItemMallQueensBay.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItemMallQueensBay.AppearanceItem.Normal.Options.UseFont = True
        Me.TileItemMallQueensBay.BackgroundImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Stretch
        TileItemElement53.Appearance.Normal.ForeColor = System.Drawing.Color.Black
        TileItemElement53.Appearance.Normal.Options.UseForeColor = True
        TileItemElement53.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.QueensBayMall02
        TileItemElement53.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileItemElement53.Text = "Queens Bay Mall"
        TileItemElement53.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopCenter
        Me.TileItemMallQueensBay.Elements.Add(TileItemElement53)
        Me.TileItemMallQueensBay.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemMallQueensBay.Name = "TileItemMallQueensBay"
        '
        'TileItemMallParadigm
        '
        Me.TileItemMallParadigm.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItemMallParadigm.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement54.Appearance.Normal.ForeColor = System.Drawing.Color.Black
        TileItemElement54.Appearance.Normal.Options.UseForeColor = True
        TileItemElement54.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.ParadigmMall01
        TileItemElement54.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileItemElement54.Text = "Paradigm Mall"
        Me.TileItemMallParadigm.Elements.Add(TileItemElement54)
        Me.TileItemMallParadigm.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemMallParadigm.Name = "TileItemMallParadigm"
        '
        'TileItemGurneyPlaza
        '
        Me.TileItemGurneyPlaza.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItemGurneyPlaza.AppearanceItem.Normal.Options.UseFont = True
        Me.TileItemGurneyPlaza.BackgroundImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Stretch
        TileItemElement55.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.GurneyPlaza01
        TileItemElement55.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileItemElement55.Text = "Gurney Plaza"
        TileItemElement55.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopCenter
        Me.TileItemGurneyPlaza.Elements.Add(TileItemElement55)
        Me.TileItemGurneyPlaza.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemGurneyPlaza.Name = "TileItemGurneyPlaza"
        '
        'TileItemMallKLIA
        '
        Me.TileItemMallKLIA.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.TileItemMallKLIA.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement56.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Mall_KLIA2
        TileItemElement56.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileItemElement56.Text = "KLIA2"
        TileItemElement56.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopCenter
        Me.TileItemMallKLIA.Elements.Add(TileItemElement56)
        Me.TileItemMallKLIA.Id = 0
        Me.TileItemMallKLIA.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemMallKLIA.Name = "TileItemMallKLIA"
        '
        'TileItemJPO
        '
        Me.TileItemJPO.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.TileItemJPO.AppearanceItem.Normal.Options.UseFont = True
        Me.TileItemJPO.BackgroundImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Stretch
        TileItemElement57.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Mall_JPO
        TileItemElement57.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileItemElement57.Text = "Johor Premium Outlets"
        TileItemElement57.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopCenter
        Me.TileItemJPO.Elements.Add(TileItemElement57)
        Me.TileItemJPO.Id = 1
        Me.TileItemJPO.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemJPO.Name = "TileItemJPO"
        '
        'TileItemNEX
        '
        Me.TileItemNEX.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.TileItemNEX.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement58.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Mall_NEX
        TileItemElement58.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileItemElement58.Text = "NEX"
        Me.TileItemNEX.Elements.Add(TileItemElement58)
        Me.TileItemNEX.Id = 2
        Me.TileItemNEX.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemNEX.Name = "TileItemNEX"
        '
        'TileItemWestCoastPlaza
        '
        Me.TileItemWestCoastPlaza.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.TileItemWestCoastPlaza.AppearanceItem.Normal.ForeColor = System.Drawing.Color.Black
        Me.TileItemWestCoastPlaza.AppearanceItem.Normal.Options.UseFont = True
        Me.TileItemWestCoastPlaza.AppearanceItem.Normal.Options.UseForeColor = True
        TileItemElement59.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Mall_WestCoastPlaza
        TileItemElement59.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileItemElement59.Text = "West Coast Plaza"
        Me.TileItemWestCoastPlaza.Elements.Add(TileItemElement59)
        Me.TileItemWestCoastPlaza.Id = 3
        Me.TileItemWestCoastPlaza.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemWestCoastPlaza.Name = "TileItemWestCoastPlaza"
        '
        'TileItemNUSentral
        '
        Me.TileItemNUSentral.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TileItemNUSentral.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement60.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Mall_NUSentral
        TileItemElement60.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileItemElement60.Text = "NU Sentral"
        Me.TileItemNUSentral.Elements.Add(TileItemElement60)
        Me.TileItemNUSentral.Id = 6
        Me.TileItemNUSentral.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemNUSentral.Name = "TileItemNUSentral"
        '
        'TileItemBangsarVillage
        '
        Me.TileItemBangsarVillage.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.TileItemBangsarVillage.AppearanceItem.Normal.ForeColor = System.Drawing.Color.Black
        Me.TileItemBangsarVillage.AppearanceItem.Normal.Options.UseFont = True
        Me.TileItemBangsarVillage.AppearanceItem.Normal.Options.UseForeColor = True
        TileItemElement61.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Mall_BangsarVillage
        TileItemElement61.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileItemElement61.Text = "Bangsar Village"
        Me.TileItemBangsarVillage.Elements.Add(TileItemElement61)
        Me.TileItemBangsarVillage.Id = 8
        Me.TileItemBangsarVillage.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemBangsarVillage.Name = "TileItemBangsarVillage"
        '
        'TileItemAtriaShoppingGallery
        '
        Me.TileItemAtriaShoppingGallery.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.TileItemAtriaShoppingGallery.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement62.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Mall_AtriaShoppingGallery
        TileItemElement62.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileItemElement62.Text = "Atria Shopping Gallery"
        Me.TileItemAtriaShoppingGallery.Elements.Add(TileItemElement62)
        Me.TileItemAtriaShoppingGallery.Id = 13
        Me.TileItemAtriaShoppingGallery.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemAtriaShoppingGallery.Name = "TileItemAtriaShoppingGallery"
        '
        'TileItemEastCoastMall
        '
        Me.TileItemEastCoastMall.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.TileItemEastCoastMall.AppearanceItem.Normal.ForeColor = System.Drawing.Color.Black
        Me.TileItemEastCoastMall.AppearanceItem.Normal.Options.UseFont = True
        Me.TileItemEastCoastMall.AppearanceItem.Normal.Options.UseForeColor = True
        TileItemElement63.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Mall_EastCoastMall
        TileItemElement63.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileItemElement63.Text = "East Coast Mall"
        Me.TileItemEastCoastMall.Elements.Add(TileItemElement63)
        Me.TileItemEastCoastMall.Id = 14
        Me.TileItemEastCoastMall.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemEastCoastMall.Name = "TileItemEastCoastMall"
        '
        'TileItemQuillCityMall
        '
        Me.TileItemQuillCityMall.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.TileItemQuillCityMall.AppearanceItem.Normal.ForeColor = System.Drawing.Color.Black
        Me.TileItemQuillCityMall.AppearanceItem.Normal.Options.UseFont = True
        Me.TileItemQuillCityMall.AppearanceItem.Normal.Options.UseForeColor = True
        TileItemElement64.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Mall_QuillCity
        TileItemElement64.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileItemElement64.Text = "Quill City Mall"
        Me.TileItemQuillCityMall.Elements.Add(TileItemElement64)
        Me.TileItemQuillCityMall.Id = 15
        Me.TileItemQuillCityMall.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemQuillCityMall.Name = "TileItemQuillCityMall"
        '
        'TileItemtheStarling
        '
        Me.TileItemtheStarling.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.TileItemtheStarling.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement65.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Mall_theStarling
        TileItemElement65.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileItemElement65.Text = "the Starling"
        Me.TileItemtheStarling.Elements.Add(TileItemElement65)
        Me.TileItemtheStarling.Id = 16
        Me.TileItemtheStarling.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemtheStarling.Name = "TileItemtheStarling"
        '
        'TileItemRENNOTIXCityMall
        '
        Me.TileItemRENNOTIXCityMall.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.TileItemRENNOTIXCityMall.AppearanceItem.Normal.ForeColor = System.Drawing.Color.Black
        Me.TileItemRENNOTIXCityMall.AppearanceItem.Normal.Options.UseFont = True
        Me.TileItemRENNOTIXCityMall.AppearanceItem.Normal.Options.UseForeColor = True
        TileItemElement66.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Mall_RENNOTIXCityMall
        TileItemElement66.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileItemElement66.Text = "RENNOTIX City Mall"
        Me.TileItemRENNOTIXCityMall.Elements.Add(TileItemElement66)
        Me.TileItemRENNOTIXCityMall.Id = 17
        Me.TileItemRENNOTIXCityMall.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemRENNOTIXCityMall.Name = "TileItemRENNOTIXCityMall"
        '
        'TileItemBedokMall
        '
        Me.TileItemBedokMall.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.TileItemBedokMall.AppearanceItem.Normal.ForeColor = System.Drawing.Color.Black
        Me.TileItemBedokMall.AppearanceItem.Normal.Options.UseFont = True
        Me.TileItemBedokMall.AppearanceItem.Normal.Options.UseForeColor = True
        TileItemElement67.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Mall_BedokMall
        TileItemElement67.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileItemElement67.Text = "Bedok Mall"
        Me.TileItemBedokMall.Elements.Add(TileItemElement67)
        Me.TileItemBedokMall.Id = 18
        Me.TileItemBedokMall.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemBedokMall.Name = "TileItemBedokMall"
        '
        'TileItemDesignVillage
        '
        Me.TileItemDesignVillage.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.TileItemDesignVillage.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement68.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Mall_DesignVillage
        TileItemElement68.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileItemElement68.Text = "Design Village"
        Me.TileItemDesignVillage.Elements.Add(TileItemElement68)
        Me.TileItemDesignVillage.Id = 20
        Me.TileItemDesignVillage.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemDesignVillage.Name = "TileItemDesignVillage"
        '
        'wp04DefaultSubmissionDay
        '
        Me.wp04DefaultSubmissionDay.Controls.Add(Me.cboSubmissionDate)
        Me.wp04DefaultSubmissionDay.Controls.Add(Me.LabelControl4)
        Me.wp04DefaultSubmissionDay.Name = "wp04DefaultSubmissionDay"
        Me.wp04DefaultSubmissionDay.Size = New System.Drawing.Size(840, 438)
        Me.wp04DefaultSubmissionDay.Text = "4. Default Submmission Date"
        '
        'cboSubmissionDate
        '
        Me.cboSubmissionDate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubmissionDate.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSubmissionDate.FormattingEnabled = True
        Me.cboSubmissionDate.Items.AddRange(New Object() {"Yesterday", "Today"})
        Me.cboSubmissionDate.Location = New System.Drawing.Point(460, 203)
        Me.cboSubmissionDate.Name = "cboSubmissionDate"
        Me.cboSubmissionDate.Size = New System.Drawing.Size(164, 33)
        Me.cboSubmissionDate.TabIndex = 4
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Location = New System.Drawing.Point(216, 206)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(229, 25)
        Me.LabelControl4.TabIndex = 3
        Me.LabelControl4.Text = "Default Submission Date"
        '
        'wp05BrandOutletSalesIntegration
        '
        Me.wp05BrandOutletSalesIntegration.Controls.Add(Me.tileCtrlBrandSelection)
        Me.wp05BrandOutletSalesIntegration.Controls.Add(Me.chkEnableBrandOutletSalesIntegration)
        Me.wp05BrandOutletSalesIntegration.Name = "wp05BrandOutletSalesIntegration"
        Me.wp05BrandOutletSalesIntegration.Size = New System.Drawing.Size(840, 438)
        Me.wp05BrandOutletSalesIntegration.Text = "5. Brand Outlet Sales Integration"
        '
        'tileCtrlBrandSelection
        '
        Me.tileCtrlBrandSelection.Groups.Add(Me.TileGroup3)
        Me.tileCtrlBrandSelection.Location = New System.Drawing.Point(13, 27)
        Me.tileCtrlBrandSelection.MaxId = 8
        Me.tileCtrlBrandSelection.Name = "tileCtrlBrandSelection"
        Me.tileCtrlBrandSelection.ScrollMode = DevExpress.XtraEditors.TileControlScrollMode.ScrollButtons
        Me.tileCtrlBrandSelection.Size = New System.Drawing.Size(815, 395)
        Me.tileCtrlBrandSelection.TabIndex = 1
        Me.tileCtrlBrandSelection.Text = "TileControl1"
        '
        'TileGroup3
        '
        Me.TileGroup3.Items.Add(Me.TileItemBrandValmebex)
        Me.TileGroup3.Name = "TileGroup3"
        Me.TileGroup3.Text = Nothing
        '
        'TileItemBrandValmebex
        '
        Me.TileItemBrandValmebex.AppearanceItem.Normal.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.TileItemBrandValmebex.AppearanceItem.Normal.Options.UseFont = True
        TileItemElement69.Image = Global.SmartMallPOSSalesSubmit.My.Resources.Resources.Brand_Valmebex
        TileItemElement69.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.Squeeze
        TileItemElement69.Text = "Valmebex"
        Me.TileItemBrandValmebex.Elements.Add(TileItemElement69)
        Me.TileItemBrandValmebex.Id = 0
        Me.TileItemBrandValmebex.ItemSize = DevExpress.XtraEditors.TileItemSize.Wide
        Me.TileItemBrandValmebex.Name = "TileItemBrandValmebex"
        '
        'chkEnableBrandOutletSalesIntegration
        '
        Me.chkEnableBrandOutletSalesIntegration.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkEnableBrandOutletSalesIntegration.Location = New System.Drawing.Point(0, 0)
        Me.chkEnableBrandOutletSalesIntegration.Name = "chkEnableBrandOutletSalesIntegration"
        Me.chkEnableBrandOutletSalesIntegration.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.25!)
        Me.chkEnableBrandOutletSalesIntegration.Properties.Appearance.Options.UseFont = True
        Me.chkEnableBrandOutletSalesIntegration.Properties.Caption = "Enable Brand Outlet Sales Integration"
        Me.chkEnableBrandOutletSalesIntegration.Size = New System.Drawing.Size(840, 21)
        Me.chkEnableBrandOutletSalesIntegration.TabIndex = 0
        '
        'smpsi20010Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.wzcMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "smpsi20010Settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        CType(Me.wzcMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wzcMain.ResumeLayout(False)
        Me.WelcomeWizardPage1.ResumeLayout(False)
        Me.WelcomeWizardPage1.PerformLayout()
        Me.wp01GeneralSettings.ResumeLayout(False)
        Me.wp02ChoosePOSProduct.ResumeLayout(False)
        Me.wp03ChooseMallToIntegrate.ResumeLayout(False)
        Me.wp04DefaultSubmissionDay.ResumeLayout(False)
        Me.wp04DefaultSubmissionDay.PerformLayout()
        Me.wp05BrandOutletSalesIntegration.ResumeLayout(False)
        CType(Me.chkEnableBrandOutletSalesIntegration.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
