<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class smpsi70020SubmissionHistory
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
        Me.bvcMain = New DevExpress.XtraBars.Ribbon.BackstageViewControl()
        Me.BackstageViewClientControl1 = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.grdMaster = New DevExpress.XtraGrid.GridControl()
        Me.gvMaster = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.gcDocumentDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gcLastProcessDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gcIsSubmitted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepoChkIsSubmitted = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.gcSubmitCount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gcNotSubmitCount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gcSubmitTargetCount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gcMain = New DevExpress.XtraEditors.GroupControl()
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.dtEnd = New DevExpress.XtraEditors.DateEdit()
        Me.dtStart = New DevExpress.XtraEditors.DateEdit()
        Me.BackstageViewClientControl2 = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.grdBrandOutletMaster = New DevExpress.XtraGrid.GridControl()
        Me.gvBrandOutletMaster = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.gcBrandOutletDocumentDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gcBrandOutletIsSubmitted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gcBrandOutletMain = New DevExpress.XtraEditors.GroupControl()
        Me.dtBrandOutletEnd = New DevExpress.XtraEditors.DateEdit()
        Me.dtBrandOutletStart = New DevExpress.XtraEditors.DateEdit()
        Me.btnBrandOutletRefresh = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.BackstageViewItemSeparator3 = New DevExpress.XtraBars.Ribbon.BackstageViewItemSeparator()
        Me.BackstageViewButtonItemDesign = New DevExpress.XtraBars.Ribbon.BackstageViewButtonItem()
        Me.BackstageViewButtonItemMall = New DevExpress.XtraBars.Ribbon.BackstageViewButtonItem()
        Me.BackstageViewItemSeparatorMallStart = New DevExpress.XtraBars.Ribbon.BackstageViewItemSeparator()
        Me.BackstageViewTabItemMyDashboard = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.BackstageViewButtonItemClear = New DevExpress.XtraBars.Ribbon.BackstageViewButtonItem()
        Me.BackstageViewItemSeparatorMallEnd = New DevExpress.XtraBars.Ribbon.BackstageViewItemSeparator()
        Me.BackstageViewButtonItemBrandOutlet = New DevExpress.XtraBars.Ribbon.BackstageViewButtonItem()
        Me.BackstageViewItemSeparatorBrandOutletStart = New DevExpress.XtraBars.Ribbon.BackstageViewItemSeparator()
        Me.BackstageViewTabItemMyBrandOutletDashboard = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.BackstageViewButtonItemBrandOutletClear = New DevExpress.XtraBars.Ribbon.BackstageViewButtonItem()
        Me.BackstageViewItemSeparatorBrandOutletEnd = New DevExpress.XtraBars.Ribbon.BackstageViewItemSeparator()
        Me.BackstageViewButtonItemClose = New DevExpress.XtraBars.Ribbon.BackstageViewButtonItem()
        Me.RepoChkBrandOutletIsSubmitted = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.bvcMain.SuspendLayout()
        Me.BackstageViewClientControl1.SuspendLayout()
        CType(Me.grdMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepoChkIsSubmitted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcMain.SuspendLayout()
        CType(Me.dtEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStart.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BackstageViewClientControl2.SuspendLayout()
        CType(Me.grdBrandOutletMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvBrandOutletMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcBrandOutletMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcBrandOutletMain.SuspendLayout()
        CType(Me.dtBrandOutletEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtBrandOutletEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtBrandOutletStart.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtBrandOutletStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepoChkBrandOutletIsSubmitted, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bvcMain
        '
        Me.bvcMain.ColorScheme = DevExpress.XtraBars.Ribbon.RibbonControlColorScheme.[Default]
        Me.bvcMain.Controls.Add(Me.BackstageViewClientControl1)
        Me.bvcMain.Controls.Add(Me.BackstageViewClientControl2)
        Me.bvcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bvcMain.Items.Add(Me.BackstageViewItemSeparator3)
        Me.bvcMain.Items.Add(Me.BackstageViewButtonItemDesign)
        Me.bvcMain.Items.Add(Me.BackstageViewButtonItemMall)
        Me.bvcMain.Items.Add(Me.BackstageViewItemSeparatorMallStart)
        Me.bvcMain.Items.Add(Me.BackstageViewTabItemMyDashboard)
        Me.bvcMain.Items.Add(Me.BackstageViewButtonItemClear)
        Me.bvcMain.Items.Add(Me.BackstageViewItemSeparatorMallEnd)
        Me.bvcMain.Items.Add(Me.BackstageViewButtonItemBrandOutlet)
        Me.bvcMain.Items.Add(Me.BackstageViewItemSeparatorBrandOutletStart)
        Me.bvcMain.Items.Add(Me.BackstageViewTabItemMyBrandOutletDashboard)
        Me.bvcMain.Items.Add(Me.BackstageViewButtonItemBrandOutletClear)
        Me.bvcMain.Items.Add(Me.BackstageViewItemSeparatorBrandOutletEnd)
        Me.bvcMain.Items.Add(Me.BackstageViewButtonItemClose)
        Me.bvcMain.Location = New System.Drawing.Point(0, 0)
        Me.bvcMain.Name = "bvcMain"
        Me.bvcMain.SelectedTab = Me.BackstageViewTabItemMyBrandOutletDashboard
        Me.bvcMain.SelectedTabIndex = 9
        Me.bvcMain.Size = New System.Drawing.Size(818, 526)
        Me.bvcMain.TabIndex = 1
        Me.bvcMain.Text = "BackstageViewControl1"
        '
        'BackstageViewClientControl1
        '
        Me.BackstageViewClientControl1.Controls.Add(Me.grdMaster)
        Me.BackstageViewClientControl1.Controls.Add(Me.gcMain)
        Me.BackstageViewClientControl1.Location = New System.Drawing.Point(241, 0)
        Me.BackstageViewClientControl1.Name = "BackstageViewClientControl1"
        Me.BackstageViewClientControl1.Size = New System.Drawing.Size(577, 526)
        Me.BackstageViewClientControl1.TabIndex = 0
        '
        'grdMaster
        '
        Me.grdMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMaster.EmbeddedNavigator.Buttons.Append.Visible = False
        Me.grdMaster.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
        Me.grdMaster.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.grdMaster.EmbeddedNavigator.Buttons.EndEdit.Visible = False
        Me.grdMaster.EmbeddedNavigator.Buttons.NextPage.Visible = False
        Me.grdMaster.EmbeddedNavigator.Buttons.PrevPage.Visible = False
        Me.grdMaster.EmbeddedNavigator.Buttons.Remove.Visible = False
        Me.grdMaster.Location = New System.Drawing.Point(0, 140)
        Me.grdMaster.MainView = Me.gvMaster
        Me.grdMaster.Name = "grdMaster"
        Me.grdMaster.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepoChkIsSubmitted})
        Me.grdMaster.Size = New System.Drawing.Size(577, 386)
        Me.grdMaster.TabIndex = 1
        Me.grdMaster.UseEmbeddedNavigator = True
        Me.grdMaster.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvMaster})
        '
        'gvMaster
        '
        Me.gvMaster.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.gcDocumentDate, Me.gcLastProcessDate, Me.gcIsSubmitted, Me.gcSubmitCount, Me.gcNotSubmitCount, Me.gcSubmitTargetCount})
        Me.gvMaster.GridControl = Me.grdMaster
        Me.gvMaster.Name = "gvMaster"
        Me.gvMaster.OptionsBehavior.AllowIncrementalSearch = True
        Me.gvMaster.OptionsBehavior.Editable = False
        Me.gvMaster.OptionsBehavior.ReadOnly = True
        Me.gvMaster.OptionsView.ShowGroupPanel = False
        '
        'gcDocumentDate
        '
        Me.gcDocumentDate.Caption = "Document Date"
        Me.gcDocumentDate.FieldName = "DocumentDate"
        Me.gcDocumentDate.Name = "gcDocumentDate"
        Me.gcDocumentDate.Visible = True
        Me.gcDocumentDate.VisibleIndex = 0
        Me.gcDocumentDate.Width = 233
        '
        'gcLastProcessDate
        '
        Me.gcLastProcessDate.Caption = "Last Process Date"
        Me.gcLastProcessDate.FieldName = "LastProcessDate"
        Me.gcLastProcessDate.Name = "gcLastProcessDate"
        '
        'gcIsSubmitted
        '
        Me.gcIsSubmitted.Caption = "Is Submitted"
        Me.gcIsSubmitted.ColumnEdit = Me.RepoChkIsSubmitted
        Me.gcIsSubmitted.FieldName = "IsSubmitted"
        Me.gcIsSubmitted.Name = "gcIsSubmitted"
        Me.gcIsSubmitted.Visible = True
        Me.gcIsSubmitted.VisibleIndex = 1
        Me.gcIsSubmitted.Width = 315
        '
        'RepoChkIsSubmitted
        '
        Me.RepoChkIsSubmitted.AutoHeight = False
        Me.RepoChkIsSubmitted.Caption = "Check"
        Me.RepoChkIsSubmitted.Name = "RepoChkIsSubmitted"
        Me.RepoChkIsSubmitted.ValueChecked = "Y"
        Me.RepoChkIsSubmitted.ValueUnchecked = "N"
        '
        'gcSubmitCount
        '
        Me.gcSubmitCount.Caption = "Submit Count"
        Me.gcSubmitCount.FieldName = "SubmitCount"
        Me.gcSubmitCount.Name = "gcSubmitCount"
        '
        'gcNotSubmitCount
        '
        Me.gcNotSubmitCount.Caption = "Not Submit Count"
        Me.gcNotSubmitCount.FieldName = "NotSubmitCount"
        Me.gcNotSubmitCount.Name = "gcNotSubmitCount"
        '
        'gcSubmitTargetCount
        '
        Me.gcSubmitTargetCount.Caption = "Submit Target Count"
        Me.gcSubmitTargetCount.FieldName = "SubmmitTargetCount"
        Me.gcSubmitTargetCount.Name = "gcSubmitTargetCount"
        '
        'gcMain
        '
        Me.gcMain.Controls.Add(Me.btnRefresh)
        Me.gcMain.Controls.Add(Me.LabelControl4)
        Me.gcMain.Controls.Add(Me.LabelControl3)
        Me.gcMain.Controls.Add(Me.dtEnd)
        Me.gcMain.Controls.Add(Me.dtStart)
        Me.gcMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.gcMain.Location = New System.Drawing.Point(0, 0)
        Me.gcMain.Name = "gcMain"
        Me.gcMain.Size = New System.Drawing.Size(577, 140)
        Me.gcMain.TabIndex = 0
        Me.gcMain.Text = "Dashboard Date Range"
        '
        'btnRefresh
        '
        Me.btnRefresh.Image = My.Resources.Resources.refresh
        Me.btnRefresh.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnRefresh.Location = New System.Drawing.Point(411, 39)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(109, 84)
        Me.btnRefresh.TabIndex = 12
        Me.btnRefresh.Text = "&Refresh"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Location = New System.Drawing.Point(31, 92)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(64, 19)
        Me.LabelControl4.TabIndex = 11
        Me.LabelControl4.Text = "End Date"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Location = New System.Drawing.Point(31, 44)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(70, 19)
        Me.LabelControl3.TabIndex = 10
        Me.LabelControl3.Text = "Start Date"
        '
        'dtEnd
        '
        Me.dtEnd.EditValue = Nothing
        Me.dtEnd.Location = New System.Drawing.Point(147, 89)
        Me.dtEnd.Name = "dtEnd"
        Me.dtEnd.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtEnd.Properties.Appearance.Options.UseFont = True
        Me.dtEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtEnd.Properties.CalendarTimeEditing = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtEnd.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtEnd.Size = New System.Drawing.Size(214, 26)
        Me.dtEnd.TabIndex = 9
        '
        'dtStart
        '
        Me.dtStart.EditValue = Nothing
        Me.dtStart.Location = New System.Drawing.Point(147, 41)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtStart.Properties.Appearance.Options.UseFont = True
        Me.dtStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtStart.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtStart.Size = New System.Drawing.Size(214, 26)
        Me.dtStart.TabIndex = 8
        '
        'BackstageViewClientControl2
        '
        Me.BackstageViewClientControl2.Controls.Add(Me.grdBrandOutletMaster)
        Me.BackstageViewClientControl2.Controls.Add(Me.gcBrandOutletMain)
        Me.BackstageViewClientControl2.Location = New System.Drawing.Point(241, 0)
        Me.BackstageViewClientControl2.Name = "BackstageViewClientControl2"
        Me.BackstageViewClientControl2.Size = New System.Drawing.Size(577, 526)
        Me.BackstageViewClientControl2.TabIndex = 2
        '
        'grdBrandOutletMaster
        '
        Me.grdBrandOutletMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdBrandOutletMaster.Location = New System.Drawing.Point(0, 140)
        Me.grdBrandOutletMaster.MainView = Me.gvBrandOutletMaster
        Me.grdBrandOutletMaster.Name = "grdBrandOutletMaster"
        Me.grdBrandOutletMaster.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepoChkBrandOutletIsSubmitted})
        Me.grdBrandOutletMaster.Size = New System.Drawing.Size(577, 386)
        Me.grdBrandOutletMaster.TabIndex = 1
        Me.grdBrandOutletMaster.UseEmbeddedNavigator = True
        Me.grdBrandOutletMaster.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvBrandOutletMaster})
        '
        'gvBrandOutletMaster
        '
        Me.gvBrandOutletMaster.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.gcBrandOutletDocumentDate, Me.gcBrandOutletIsSubmitted})
        Me.gvBrandOutletMaster.GridControl = Me.grdBrandOutletMaster
        Me.gvBrandOutletMaster.Name = "gvBrandOutletMaster"
        Me.gvBrandOutletMaster.OptionsBehavior.AllowIncrementalSearch = True
        Me.gvBrandOutletMaster.OptionsBehavior.Editable = False
        Me.gvBrandOutletMaster.OptionsBehavior.ReadOnly = True
        Me.gvBrandOutletMaster.OptionsView.ShowGroupPanel = False
        '
        'gcBrandOutletDocumentDate
        '
        Me.gcBrandOutletDocumentDate.Caption = "Document Date"
        Me.gcBrandOutletDocumentDate.FieldName = "DocumentDate"
        Me.gcBrandOutletDocumentDate.Name = "gcBrandOutletDocumentDate"
        Me.gcBrandOutletDocumentDate.Visible = True
        Me.gcBrandOutletDocumentDate.VisibleIndex = 0
        '
        'gcBrandOutletIsSubmitted
        '
        Me.gcBrandOutletIsSubmitted.Caption = "Is Submitted"
        Me.gcBrandOutletIsSubmitted.ColumnEdit = Me.RepoChkBrandOutletIsSubmitted
        Me.gcBrandOutletIsSubmitted.FieldName = "IsSubmitted"
        Me.gcBrandOutletIsSubmitted.Name = "gcBrandOutletIsSubmitted"
        Me.gcBrandOutletIsSubmitted.Visible = True
        Me.gcBrandOutletIsSubmitted.VisibleIndex = 1
        '
        'gcBrandOutletMain
        '
        Me.gcBrandOutletMain.Controls.Add(Me.dtBrandOutletEnd)
        Me.gcBrandOutletMain.Controls.Add(Me.dtBrandOutletStart)
        Me.gcBrandOutletMain.Controls.Add(Me.btnBrandOutletRefresh)
        Me.gcBrandOutletMain.Controls.Add(Me.LabelControl1)
        Me.gcBrandOutletMain.Controls.Add(Me.LabelControl2)
        Me.gcBrandOutletMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.gcBrandOutletMain.Location = New System.Drawing.Point(0, 0)
        Me.gcBrandOutletMain.Name = "gcBrandOutletMain"
        Me.gcBrandOutletMain.Size = New System.Drawing.Size(577, 140)
        Me.gcBrandOutletMain.TabIndex = 0
        Me.gcBrandOutletMain.Text = "Brand Outlet Dashboard Date Range"
        '
        'dtBrandOutletEnd
        '
        Me.dtBrandOutletEnd.EditValue = Nothing
        Me.dtBrandOutletEnd.Location = New System.Drawing.Point(147, 89)
        Me.dtBrandOutletEnd.Name = "dtBrandOutletEnd"
        Me.dtBrandOutletEnd.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtBrandOutletEnd.Properties.Appearance.Options.UseFont = True
        Me.dtBrandOutletEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtBrandOutletEnd.Properties.CalendarTimeEditing = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtBrandOutletEnd.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtBrandOutletEnd.Size = New System.Drawing.Size(214, 20)
        Me.dtBrandOutletEnd.TabIndex = 16
        '
        'dtBrandOutletStart
        '
        Me.dtBrandOutletStart.EditValue = Nothing
        Me.dtBrandOutletStart.Location = New System.Drawing.Point(147, 41)
        Me.dtBrandOutletStart.Name = "dtBrandOutletStart"
        Me.dtBrandOutletStart.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtBrandOutletStart.Properties.Appearance.Options.UseFont = True
        Me.dtBrandOutletStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtBrandOutletStart.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtBrandOutletStart.Size = New System.Drawing.Size(214, 20)
        Me.dtBrandOutletStart.TabIndex = 15
        '
        'btnBrandOutletRefresh
        '
        Me.btnBrandOutletRefresh.Image = My.Resources.Resources.refresh
        Me.btnBrandOutletRefresh.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnBrandOutletRefresh.Location = New System.Drawing.Point(411, 39)
        Me.btnBrandOutletRefresh.Name = "btnBrandOutletRefresh"
        Me.btnBrandOutletRefresh.Size = New System.Drawing.Size(109, 84)
        Me.btnBrandOutletRefresh.TabIndex = 14
        Me.btnBrandOutletRefresh.Text = "&Refresh"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(31, 92)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(64, 19)
        Me.LabelControl1.TabIndex = 13
        Me.LabelControl1.Text = "End Date"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(31, 44)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(70, 19)
        Me.LabelControl2.TabIndex = 12
        Me.LabelControl2.Text = "Start Date"
        '
        'BackstageViewItemSeparator3
        '
        Me.BackstageViewItemSeparator3.Name = "BackstageViewItemSeparator3"
        '
        'BackstageViewButtonItemDesign
        '
        Me.BackstageViewButtonItemDesign.Caption = "Design My Dashboard"
        Me.BackstageViewButtonItemDesign.Glyph = My.Resources.Resources.document_edit
        Me.BackstageViewButtonItemDesign.Name = "BackstageViewButtonItemDesign"
        Me.BackstageViewButtonItemDesign.Visible = False
        '
        'BackstageViewButtonItemMall
        '
        Me.BackstageViewButtonItemMall.Appearance.Font = New System.Drawing.Font("Tahoma", 12.25!, System.Drawing.FontStyle.Bold)
        Me.BackstageViewButtonItemMall.Appearance.ForeColor = System.Drawing.Color.White
        Me.BackstageViewButtonItemMall.Appearance.Options.UseFont = True
        Me.BackstageViewButtonItemMall.Appearance.Options.UseForeColor = True
        Me.BackstageViewButtonItemMall.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 10.25!, System.Drawing.FontStyle.Bold)
        Me.BackstageViewButtonItemMall.AppearanceDisabled.ForeColor = System.Drawing.Color.White
        Me.BackstageViewButtonItemMall.AppearanceDisabled.Options.UseFont = True
        Me.BackstageViewButtonItemMall.AppearanceDisabled.Options.UseForeColor = True
        Me.BackstageViewButtonItemMall.Caption = "Mall"
        Me.BackstageViewButtonItemMall.Enabled = False
        Me.BackstageViewButtonItemMall.Name = "BackstageViewButtonItemMall"
        '
        'BackstageViewItemSeparatorMallStart
        '
        Me.BackstageViewItemSeparatorMallStart.Name = "BackstageViewItemSeparatorMallStart"
        '
        'BackstageViewTabItemMyDashboard
        '
        Me.BackstageViewTabItemMyDashboard.Caption = "My Dashboard"
        Me.BackstageViewTabItemMyDashboard.ContentControl = Me.BackstageViewClientControl1
        Me.BackstageViewTabItemMyDashboard.Glyph = My.Resources.Resources.document_time
        Me.BackstageViewTabItemMyDashboard.Name = "BackstageViewTabItemMyDashboard"
        Me.BackstageViewTabItemMyDashboard.Selected = False
        '
        'BackstageViewButtonItemClear
        '
        Me.BackstageViewButtonItemClear.Caption = "Clear Submission Log"
        Me.BackstageViewButtonItemClear.Glyph = My.Resources.Resources.history_delete
        Me.BackstageViewButtonItemClear.Name = "BackstageViewButtonItemClear"
        '
        'BackstageViewItemSeparatorMallEnd
        '
        Me.BackstageViewItemSeparatorMallEnd.Name = "BackstageViewItemSeparatorMallEnd"
        '
        'BackstageViewButtonItemBrandOutlet
        '
        Me.BackstageViewButtonItemBrandOutlet.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BackstageViewButtonItemBrandOutlet.Appearance.Options.UseFont = True
        Me.BackstageViewButtonItemBrandOutlet.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 10.25!, System.Drawing.FontStyle.Bold)
        Me.BackstageViewButtonItemBrandOutlet.AppearanceDisabled.ForeColor = System.Drawing.Color.White
        Me.BackstageViewButtonItemBrandOutlet.AppearanceDisabled.Options.UseFont = True
        Me.BackstageViewButtonItemBrandOutlet.AppearanceDisabled.Options.UseForeColor = True
        Me.BackstageViewButtonItemBrandOutlet.Caption = "Brand Outlet"
        Me.BackstageViewButtonItemBrandOutlet.Enabled = False
        Me.BackstageViewButtonItemBrandOutlet.Name = "BackstageViewButtonItemBrandOutlet"
        '
        'BackstageViewItemSeparatorBrandOutletStart
        '
        Me.BackstageViewItemSeparatorBrandOutletStart.Name = "BackstageViewItemSeparatorBrandOutletStart"
        '
        'BackstageViewTabItemMyBrandOutletDashboard
        '
        Me.BackstageViewTabItemMyBrandOutletDashboard.Caption = "My Dashboard"
        Me.BackstageViewTabItemMyBrandOutletDashboard.ContentControl = Me.BackstageViewClientControl2
        Me.BackstageViewTabItemMyBrandOutletDashboard.Glyph = My.Resources.Resources.document_time
        Me.BackstageViewTabItemMyBrandOutletDashboard.Name = "BackstageViewTabItemMyBrandOutletDashboard"
        Me.BackstageViewTabItemMyBrandOutletDashboard.Selected = True
        '
        'BackstageViewButtonItemBrandOutletClear
        '
        Me.BackstageViewButtonItemBrandOutletClear.Caption = "Clear Submission Log"
        Me.BackstageViewButtonItemBrandOutletClear.Glyph = My.Resources.Resources.history_delete
        Me.BackstageViewButtonItemBrandOutletClear.Name = "BackstageViewButtonItemBrandOutletClear"
        '
        'BackstageViewItemSeparatorBrandOutletEnd
        '
        Me.BackstageViewItemSeparatorBrandOutletEnd.Name = "BackstageViewItemSeparatorBrandOutletEnd"
        '
        'BackstageViewButtonItemClose
        '
        Me.BackstageViewButtonItemClose.Caption = "Close"
        Me.BackstageViewButtonItemClose.Glyph = My.Resources.Resources.close
        Me.BackstageViewButtonItemClose.Name = "BackstageViewButtonItemClose"
        '
        'RepoChkBrandOutletIsSubmitted
        '
        Me.RepoChkBrandOutletIsSubmitted.AutoHeight = False
        Me.RepoChkBrandOutletIsSubmitted.Caption = "Check"
        Me.RepoChkBrandOutletIsSubmitted.Name = "RepoChkBrandOutletIsSubmitted"
        Me.RepoChkBrandOutletIsSubmitted.ValueChecked = "Y"
        Me.RepoChkBrandOutletIsSubmitted.ValueUnchecked = "N"
        '
        'smpsi70020SubmissionHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(818, 526)
        Me.Controls.Add(Me.bvcMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "smpsi70020SubmissionHistory"
        Me.Text = "Submission Dashboard"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.bvcMain.ResumeLayout(False)
        Me.BackstageViewClientControl1.ResumeLayout(False)
        CType(Me.grdMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepoChkIsSubmitted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcMain.ResumeLayout(False)
        Me.gcMain.PerformLayout()
        CType(Me.dtEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStart.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BackstageViewClientControl2.ResumeLayout(False)
        CType(Me.grdBrandOutletMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvBrandOutletMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcBrandOutletMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcBrandOutletMain.ResumeLayout(False)
        Me.gcBrandOutletMain.PerformLayout()
        CType(Me.dtBrandOutletEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtBrandOutletEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtBrandOutletStart.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtBrandOutletStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepoChkBrandOutletIsSubmitted, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bvcMain As DevExpress.XtraBars.Ribbon.BackstageViewControl
    Friend WithEvents BackstageViewClientControl1 As DevExpress.XtraBars.Ribbon.BackstageViewClientControl
    Friend WithEvents gcMain As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtStart As DevExpress.XtraEditors.DateEdit
    Friend WithEvents BackstageViewTabItemMyDashboard As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Friend WithEvents BackstageViewButtonItemDesign As DevExpress.XtraBars.Ribbon.BackstageViewButtonItem
    Friend WithEvents BackstageViewButtonItemClear As DevExpress.XtraBars.Ribbon.BackstageViewButtonItem
    Friend WithEvents BackstageViewItemSeparatorMallStart As DevExpress.XtraBars.Ribbon.BackstageViewItemSeparator
    Friend WithEvents BackstageViewButtonItemClose As DevExpress.XtraBars.Ribbon.BackstageViewButtonItem
    Friend WithEvents grdMaster As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvMaster As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gcDocumentDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcLastProcessDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcIsSubmitted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcSubmitCount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcNotSubmitCount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcSubmitTargetCount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepoChkIsSubmitted As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents BackstageViewClientControl2 As DevExpress.XtraBars.Ribbon.BackstageViewClientControl
    Friend WithEvents BackstageViewItemSeparator3 As DevExpress.XtraBars.Ribbon.BackstageViewItemSeparator
    Friend WithEvents BackstageViewButtonItemMall As DevExpress.XtraBars.Ribbon.BackstageViewButtonItem
    Friend WithEvents BackstageViewItemSeparatorMallEnd As DevExpress.XtraBars.Ribbon.BackstageViewItemSeparator
    Friend WithEvents BackstageViewButtonItemBrandOutlet As DevExpress.XtraBars.Ribbon.BackstageViewButtonItem
    Friend WithEvents BackstageViewItemSeparatorBrandOutletStart As DevExpress.XtraBars.Ribbon.BackstageViewItemSeparator
    Friend WithEvents BackstageViewTabItemMyBrandOutletDashboard As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Friend WithEvents BackstageViewButtonItemBrandOutletClear As DevExpress.XtraBars.Ribbon.BackstageViewButtonItem
    Friend WithEvents BackstageViewItemSeparatorBrandOutletEnd As DevExpress.XtraBars.Ribbon.BackstageViewItemSeparator
    Friend WithEvents grdBrandOutletMaster As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvBrandOutletMaster As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gcBrandOutletMain As DevExpress.XtraEditors.GroupControl
    Friend WithEvents dtBrandOutletEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtBrandOutletStart As DevExpress.XtraEditors.DateEdit
    Friend WithEvents btnBrandOutletRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gcBrandOutletDocumentDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcBrandOutletIsSubmitted As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepoChkBrandOutletIsSubmitted As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
End Class
