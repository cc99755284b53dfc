<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class smpsi40010SubmitSales
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(smpsi40010SubmitSales))
        Me.bvcMain = New DevExpress.XtraBars.Ribbon.BackstageViewControl()
        Me.BackstageViewClientControl1 = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.btnViewLog = New DevExpress.XtraEditors.SimpleButton()
        Me.lblProgress = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.pbarMaster = New DevExpress.XtraEditors.ProgressBarControl()
        Me.btnSubmit = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.dtEnd = New DevExpress.XtraEditors.DateEdit()
        Me.dtStart = New DevExpress.XtraEditors.DateEdit()
        Me.lblMallExportTo = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPOSProduct = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.BackstageViewClientControl2 = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.btnBrandOutletViewLog = New DevExpress.XtraEditors.SimpleButton()
        Me.lblBrandOutletProgress = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.pBarBrandOutletMaster = New DevExpress.XtraEditors.ProgressBarControl()
        Me.btnBrandOutletSubmit = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.dtBrandOutletEnd = New DevExpress.XtraEditors.DateEdit()
        Me.dtBrandOutletStart = New DevExpress.XtraEditors.DateEdit()
        Me.lblBrandOutletExportTo = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.lblBrandOutletPOSProduct = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.BackstageViewTabItemSubmit = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.BackstageViewItemSeparator1 = New DevExpress.XtraBars.Ribbon.BackstageViewItemSeparator()
        Me.BackstageViewTabItemBrandOutletSubmit = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.BackstageViewItemSeparator2 = New DevExpress.XtraBars.Ribbon.BackstageViewItemSeparator()
        Me.BackstageViewButtonItemClose = New DevExpress.XtraBars.Ribbon.BackstageViewButtonItem()
        Me.bvcMain.SuspendLayout()
        Me.BackstageViewClientControl1.SuspendLayout()
        CType(Me.pbarMaster.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStart.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BackstageViewClientControl2.SuspendLayout()
        CType(Me.pBarBrandOutletMaster.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtBrandOutletEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtBrandOutletEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtBrandOutletStart.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtBrandOutletStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bvcMain
        '
        Me.bvcMain.ColorScheme = DevExpress.XtraBars.Ribbon.RibbonControlColorScheme.Default
        Me.bvcMain.Controls.Add(Me.BackstageViewClientControl1)
        Me.bvcMain.Controls.Add(Me.BackstageViewClientControl2)
        Me.bvcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bvcMain.Items.Add(Me.BackstageViewTabItemSubmit)
        Me.bvcMain.Items.Add(Me.BackstageViewItemSeparator1)
        Me.bvcMain.Items.Add(Me.BackstageViewTabItemBrandOutletSubmit)
        Me.bvcMain.Items.Add(Me.BackstageViewItemSeparator2)
        Me.bvcMain.Items.Add(Me.BackstageViewButtonItemClose)
        Me.bvcMain.Location = New System.Drawing.Point(0, 0)
        Me.bvcMain.Name = "bvcMain"
        Me.bvcMain.SelectedTab = Me.BackstageViewTabItemBrandOutletSubmit
        Me.bvcMain.SelectedTabIndex = 2
        Me.bvcMain.Size = New System.Drawing.Size(729, 595)
        Me.bvcMain.TabIndex = 0
        Me.bvcMain.Text = "BackstageViewControl1"
        '
        'BackstageViewClientControl1
        '
        Me.BackstageViewClientControl1.Controls.Add(Me.btnViewLog)
        Me.BackstageViewClientControl1.Controls.Add(Me.lblProgress)
        Me.BackstageViewClientControl1.Controls.Add(Me.LabelControl5)
        Me.BackstageViewClientControl1.Controls.Add(Me.pbarMaster)
        Me.BackstageViewClientControl1.Controls.Add(Me.btnSubmit)
        Me.BackstageViewClientControl1.Controls.Add(Me.LabelControl4)
        Me.BackstageViewClientControl1.Controls.Add(Me.LabelControl3)
        Me.BackstageViewClientControl1.Controls.Add(Me.dtEnd)
        Me.BackstageViewClientControl1.Controls.Add(Me.dtStart)
        Me.BackstageViewClientControl1.Controls.Add(Me.lblMallExportTo)
        Me.BackstageViewClientControl1.Controls.Add(Me.LabelControl2)
        Me.BackstageViewClientControl1.Controls.Add(Me.lblPOSProduct)
        Me.BackstageViewClientControl1.Controls.Add(Me.LabelControl1)
        Me.BackstageViewClientControl1.Location = New System.Drawing.Point(173, 0)
        Me.BackstageViewClientControl1.Name = "BackstageViewClientControl1"
        Me.BackstageViewClientControl1.Size = New System.Drawing.Size(556, 595)
        Me.BackstageViewClientControl1.TabIndex = 0
        '
        'btnViewLog
        '
        Me.btnViewLog.Location = New System.Drawing.Point(353, 327)
        Me.btnViewLog.Name = "btnViewLog"
        Me.btnViewLog.Size = New System.Drawing.Size(75, 40)
        Me.btnViewLog.TabIndex = 14
        Me.btnViewLog.Text = "View Log"
        Me.btnViewLog.Visible = False
        '
        'lblProgress
        '
        Me.lblProgress.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgress.Location = New System.Drawing.Point(126, 351)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(6, 16)
        Me.lblProgress.TabIndex = 13
        Me.lblProgress.Text = "-"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Location = New System.Drawing.Point(30, 348)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(61, 19)
        Me.LabelControl5.TabIndex = 12
        Me.LabelControl5.Text = "Progress"
        '
        'pbarMaster
        '
        Me.pbarMaster.Location = New System.Drawing.Point(30, 373)
        Me.pbarMaster.Name = "pbarMaster"
        Me.pbarMaster.Size = New System.Drawing.Size(398, 18)
        Me.pbarMaster.TabIndex = 11
        '
        'btnSubmit
        '
        Me.btnSubmit.Image = My.Resources.Resources.data_next
        Me.btnSubmit.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnSubmit.Location = New System.Drawing.Point(319, 489)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(109, 84)
        Me.btnSubmit.TabIndex = 9
        Me.btnSubmit.Text = "&Submit"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Location = New System.Drawing.Point(30, 241)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(64, 19)
        Me.LabelControl4.TabIndex = 7
        Me.LabelControl4.Text = "End Date"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Location = New System.Drawing.Point(30, 183)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(70, 19)
        Me.LabelControl3.TabIndex = 6
        Me.LabelControl3.Text = "Start Date"
        '
        'dtEnd
        '
        Me.dtEnd.EditValue = Nothing
        Me.dtEnd.Location = New System.Drawing.Point(214, 238)
        Me.dtEnd.Name = "dtEnd"
        Me.dtEnd.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtEnd.Properties.Appearance.Options.UseFont = True
        Me.dtEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtEnd.Properties.CalendarTimeEditing = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtEnd.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtEnd.Size = New System.Drawing.Size(214, 26)
        Me.dtEnd.TabIndex = 5
        '
        'dtStart
        '
        Me.dtStart.EditValue = Nothing
        Me.dtStart.Location = New System.Drawing.Point(214, 180)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtStart.Properties.Appearance.Options.UseFont = True
        Me.dtStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtStart.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtStart.Size = New System.Drawing.Size(214, 26)
        Me.dtStart.TabIndex = 4
        '
        'lblMallExportTo
        '
        Me.lblMallExportTo.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMallExportTo.Location = New System.Drawing.Point(214, 108)
        Me.lblMallExportTo.Name = "lblMallExportTo"
        Me.lblMallExportTo.Size = New System.Drawing.Size(91, 19)
        Me.lblMallExportTo.TabIndex = 3
        Me.lblMallExportTo.Text = "PellaNo"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(30, 108)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(102, 19)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Export To Mall"
        '
        'lblPOSProduct
        '
        Me.lblPOSProduct.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPOSProduct.Location = New System.Drawing.Point(214, 52)
        Me.lblPOSProduct.Name = "lblPOSProduct"
        Me.lblPOSProduct.Size = New System.Drawing.Size(87, 19)
        Me.lblPOSProduct.TabIndex = 1
        Me.lblPOSProduct.Text = "Smart POS"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(30, 52)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(127, 19)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Your POS Product"
        '
        'BackstageViewClientControl2
        '
        Me.BackstageViewClientControl2.Controls.Add(Me.LabelControl6)
        Me.BackstageViewClientControl2.Controls.Add(Me.btnBrandOutletViewLog)
        Me.BackstageViewClientControl2.Controls.Add(Me.lblBrandOutletProgress)
        Me.BackstageViewClientControl2.Controls.Add(Me.LabelControl7)
        Me.BackstageViewClientControl2.Controls.Add(Me.pBarBrandOutletMaster)
        Me.BackstageViewClientControl2.Controls.Add(Me.btnBrandOutletSubmit)
        Me.BackstageViewClientControl2.Controls.Add(Me.LabelControl8)
        Me.BackstageViewClientControl2.Controls.Add(Me.LabelControl9)
        Me.BackstageViewClientControl2.Controls.Add(Me.dtBrandOutletEnd)
        Me.BackstageViewClientControl2.Controls.Add(Me.dtBrandOutletStart)
        Me.BackstageViewClientControl2.Controls.Add(Me.lblBrandOutletExportTo)
        Me.BackstageViewClientControl2.Controls.Add(Me.LabelControl11)
        Me.BackstageViewClientControl2.Controls.Add(Me.lblBrandOutletPOSProduct)
        Me.BackstageViewClientControl2.Controls.Add(Me.LabelControl13)
        Me.BackstageViewClientControl2.Location = New System.Drawing.Point(231, 0)
        Me.BackstageViewClientControl2.Name = "BackstageViewClientControl2"
        Me.BackstageViewClientControl2.Size = New System.Drawing.Size(498, 595)
        Me.BackstageViewClientControl2.TabIndex = 1
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Location = New System.Drawing.Point(37, 18)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(248, 19)
        Me.LabelControl6.TabIndex = 28
        Me.LabelControl6.Text = "Brand Outlet Sales Submission"
        '
        'btnBrandOutletViewLog
        '
        Me.btnBrandOutletViewLog.Location = New System.Drawing.Point(360, 357)
        Me.btnBrandOutletViewLog.Name = "btnBrandOutletViewLog"
        Me.btnBrandOutletViewLog.Size = New System.Drawing.Size(75, 40)
        Me.btnBrandOutletViewLog.TabIndex = 27
        Me.btnBrandOutletViewLog.Text = "View Log"
        Me.btnBrandOutletViewLog.Visible = False
        '
        'lblBrandOutletProgress
        '
        Me.lblBrandOutletProgress.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrandOutletProgress.Location = New System.Drawing.Point(133, 381)
        Me.lblBrandOutletProgress.Name = "lblBrandOutletProgress"
        Me.lblBrandOutletProgress.Size = New System.Drawing.Size(6, 16)
        Me.lblBrandOutletProgress.TabIndex = 26
        Me.lblBrandOutletProgress.Text = "-"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Location = New System.Drawing.Point(37, 378)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(61, 19)
        Me.LabelControl7.TabIndex = 25
        Me.LabelControl7.Text = "Progress"
        '
        'pBarBrandOutletMaster
        '
        Me.pBarBrandOutletMaster.Location = New System.Drawing.Point(37, 403)
        Me.pBarBrandOutletMaster.Name = "pBarBrandOutletMaster"
        Me.pBarBrandOutletMaster.Size = New System.Drawing.Size(398, 18)
        Me.pBarBrandOutletMaster.TabIndex = 24
        '
        'btnBrandOutletSubmit
        '
        Me.btnBrandOutletSubmit.Image = My.Resources.Resources.data_next
        Me.btnBrandOutletSubmit.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnBrandOutletSubmit.Location = New System.Drawing.Point(326, 480)
        Me.btnBrandOutletSubmit.Name = "btnBrandOutletSubmit"
        Me.btnBrandOutletSubmit.Size = New System.Drawing.Size(109, 84)
        Me.btnBrandOutletSubmit.TabIndex = 23
        Me.btnBrandOutletSubmit.Text = "&Submit"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Location = New System.Drawing.Point(37, 271)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(64, 19)
        Me.LabelControl8.TabIndex = 22
        Me.LabelControl8.Text = "End Date"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Location = New System.Drawing.Point(37, 213)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(70, 19)
        Me.LabelControl9.TabIndex = 21
        Me.LabelControl9.Text = "Start Date"
        '
        'dtBrandOutletEnd
        '
        Me.dtBrandOutletEnd.EditValue = Nothing
        Me.dtBrandOutletEnd.Location = New System.Drawing.Point(221, 268)
        Me.dtBrandOutletEnd.Name = "dtBrandOutletEnd"
        Me.dtBrandOutletEnd.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtBrandOutletEnd.Properties.Appearance.Options.UseFont = True
        Me.dtBrandOutletEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtBrandOutletEnd.Properties.CalendarTimeEditing = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtBrandOutletEnd.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtBrandOutletEnd.Size = New System.Drawing.Size(214, 26)
        Me.dtBrandOutletEnd.TabIndex = 20
        '
        'dtBrandOutletStart
        '
        Me.dtBrandOutletStart.EditValue = Nothing
        Me.dtBrandOutletStart.Location = New System.Drawing.Point(221, 210)
        Me.dtBrandOutletStart.Name = "dtBrandOutletStart"
        Me.dtBrandOutletStart.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtBrandOutletStart.Properties.Appearance.Options.UseFont = True
        Me.dtBrandOutletStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtBrandOutletStart.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtBrandOutletStart.Size = New System.Drawing.Size(214, 26)
        Me.dtBrandOutletStart.TabIndex = 19
        '
        'lblBrandOutletExportTo
        '
        Me.lblBrandOutletExportTo.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrandOutletExportTo.Location = New System.Drawing.Point(221, 138)
        Me.lblBrandOutletExportTo.Name = "lblBrandOutletExportTo"
        Me.lblBrandOutletExportTo.Size = New System.Drawing.Size(51, 19)
        Me.lblBrandOutletExportTo.TabIndex = 18
        Me.lblBrandOutletExportTo.Text = "Valmebex"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Location = New System.Drawing.Point(37, 138)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(163, 19)
        Me.LabelControl11.TabIndex = 17
        Me.LabelControl11.Text = "Export To Brand Outlet"
        '
        'lblBrandOutletPOSProduct
        '
        Me.lblBrandOutletPOSProduct.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrandOutletPOSProduct.Location = New System.Drawing.Point(221, 82)
        Me.lblBrandOutletPOSProduct.Name = "lblBrandOutletPOSProduct"
        Me.lblBrandOutletPOSProduct.Size = New System.Drawing.Size(87, 19)
        Me.lblBrandOutletPOSProduct.TabIndex = 16
        Me.lblBrandOutletPOSProduct.Text = "Smart POS"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Location = New System.Drawing.Point(37, 82)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(127, 19)
        Me.LabelControl13.TabIndex = 15
        Me.LabelControl13.Text = "Your POS Product"
        '
        'BackstageViewTabItemSubmit
        '
        Me.BackstageViewTabItemSubmit.Caption = "Submit Sales"
        Me.BackstageViewTabItemSubmit.ContentControl = Me.BackstageViewClientControl1
        Me.BackstageViewTabItemSubmit.Glyph = My.Resources.Resources.calendar_up
        Me.BackstageViewTabItemSubmit.Name = "BackstageViewTabItemSubmit"
        Me.BackstageViewTabItemSubmit.Selected = False
        '
        'BackstageViewItemSeparator1
        '
        Me.BackstageViewItemSeparator1.Name = "BackstageViewItemSeparator1"
        '
        'BackstageViewTabItemBrandOutletSubmit
        '
        Me.BackstageViewTabItemBrandOutletSubmit.Caption = "Brand Outlet"
        Me.BackstageViewTabItemBrandOutletSubmit.ContentControl = Me.BackstageViewClientControl2
        Me.BackstageViewTabItemBrandOutletSubmit.Glyph = My.Resources.Resources.Upload_Ftp
        Me.BackstageViewTabItemBrandOutletSubmit.Name = "BackstageViewTabItemBrandOutletSubmit"
        Me.BackstageViewTabItemBrandOutletSubmit.Selected = True
        '
        'BackstageViewItemSeparator2
        '
        Me.BackstageViewItemSeparator2.Name = "BackstageViewItemSeparator2"
        '
        'BackstageViewButtonItemClose
        '
        Me.BackstageViewButtonItemClose.Caption = "Close"
        Me.BackstageViewButtonItemClose.Glyph = My.Resources.Resources.close
        Me.BackstageViewButtonItemClose.Name = "BackstageViewButtonItemClose"
        '
        'smpsi40010SubmitSales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(729, 595)
        Me.Controls.Add(Me.bvcMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "smpsi40010SubmitSales"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Submit Sales to Mall"
        Me.bvcMain.ResumeLayout(False)
        Me.BackstageViewClientControl1.ResumeLayout(False)
        Me.BackstageViewClientControl1.PerformLayout()
        CType(Me.pbarMaster.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStart.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BackstageViewClientControl2.ResumeLayout(False)
        Me.BackstageViewClientControl2.PerformLayout()
        CType(Me.pBarBrandOutletMaster.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtBrandOutletEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtBrandOutletEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtBrandOutletStart.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtBrandOutletStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bvcMain As DevExpress.XtraBars.Ribbon.BackstageViewControl
    Friend WithEvents BackstageViewClientControl1 As DevExpress.XtraBars.Ribbon.BackstageViewClientControl
    Friend WithEvents BackstageViewTabItemSubmit As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Friend WithEvents BackstageViewItemSeparator1 As DevExpress.XtraBars.Ribbon.BackstageViewItemSeparator
    Friend WithEvents BackstageViewButtonItemClose As DevExpress.XtraBars.Ribbon.BackstageViewButtonItem
    Friend WithEvents lblPOSProduct As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMallExportTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtStart As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSubmit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pbarMaster As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents lblProgress As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnViewLog As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BackstageViewClientControl2 As DevExpress.XtraBars.Ribbon.BackstageViewClientControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnBrandOutletViewLog As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblBrandOutletProgress As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pBarBrandOutletMaster As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents btnBrandOutletSubmit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtBrandOutletEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtBrandOutletStart As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblBrandOutletExportTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBrandOutletPOSProduct As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BackstageViewTabItemBrandOutletSubmit As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Friend WithEvents BackstageViewItemSeparator2 As DevExpress.XtraBars.Ribbon.BackstageViewItemSeparator
End Class
