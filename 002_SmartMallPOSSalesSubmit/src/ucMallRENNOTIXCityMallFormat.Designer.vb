<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucMallRENNOTIXCityMallFormat
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim StyleFormatCondition1 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Dim StyleFormatCondition2 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
        Me.colStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSFtpPortNo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFileExportDirectory = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSFtpAddress = New DevExpress.XtraEditors.TextEdit()
        Me.chkIsUploadToSFtp = New DevExpress.XtraEditors.CheckEdit()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTestSFtpConnection = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSFtpPassword = New DevExpress.XtraEditors.TextEdit()
        Me.txtSFtpUserName = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTenantID = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.grdMaster = New DevExpress.XtraGrid.GridControl()
        Me.bsMaster = New System.Windows.Forms.BindingSource(Me.components)
        Me.dsMaster = New System.Data.DataSet()
        Me.AcMallRENNOTIXCityMallPosReg = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.gvMaster = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colAcApplicationID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPOSDatabaseInstance = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPOSDatabaseName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPOSDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.btnPOSReg = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.btnRefreshStatus = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSFtpRemotePath = New DevExpress.XtraEditors.TextEdit()
        CType(Me.txtSFtpPortNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileExportDirectory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSFtpAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsUploadToSFtp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSFtpPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSFtpUserName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenantID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AcMallRENNOTIXCityMallPosReg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSFtpRemotePath.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'colStatus
        '
        Me.colStatus.FieldName = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.Visible = True
        Me.colStatus.VisibleIndex = 4
        Me.colStatus.Width = 100
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(350, 452)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(170, 26)
        Me.LabelControl2.TabIndex = 108
        Me.LabelControl2.Text = "SFtp Port Number provided by mall. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Eg:  22"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(56, 453)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(85, 13)
        Me.LabelControl4.TabIndex = 107
        Me.LabelControl4.Text = "SFtp Port Number"
        '
        'txtSFtpPortNo
        '
        Me.txtSFtpPortNo.Location = New System.Drawing.Point(145, 453)
        Me.txtSFtpPortNo.Name = "txtSFtpPortNo"
        Me.txtSFtpPortNo.Size = New System.Drawing.Size(188, 20)
        Me.txtSFtpPortNo.TabIndex = 90
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(100, 81)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(296, 13)
        Me.LabelControl11.TabIndex = 106
        Me.LabelControl11.Text = "* Generated file will be able to located in the directory above."
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(30, 58)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl10.TabIndex = 105
        Me.LabelControl10.Text = "File Export To"
        '
        'txtFileExportDirectory
        '
        Me.txtFileExportDirectory.Location = New System.Drawing.Point(100, 55)
        Me.txtFileExportDirectory.Name = "txtFileExportDirectory"
        Me.txtFileExportDirectory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFileExportDirectory.Size = New System.Drawing.Size(421, 20)
        Me.txtFileExportDirectory.TabIndex = 87
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(350, 420)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(123, 26)
        Me.LabelControl8.TabIndex = 104
        Me.LabelControl8.Text = "SFtp Url provided by mall. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Eg:  203.0.113.10"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(56, 421)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl9.TabIndex = 103
        Me.LabelControl9.Text = "SFtp Address"
        '
        'txtSFtpAddress
        '
        Me.txtSFtpAddress.Location = New System.Drawing.Point(145, 421)
        Me.txtSFtpAddress.Name = "txtSFtpAddress"
        Me.txtSFtpAddress.Size = New System.Drawing.Size(188, 20)
        Me.txtSFtpAddress.TabIndex = 89
        '
        'chkIsUploadToSFtp
        '
        Me.chkIsUploadToSFtp.EditValue = "N"
        Me.chkIsUploadToSFtp.Location = New System.Drawing.Point(54, 391)
        Me.chkIsUploadToSFtp.Name = "chkIsUploadToSFtp"
        Me.chkIsUploadToSFtp.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.chkIsUploadToSFtp.Properties.Appearance.Options.UseFont = True
        Me.chkIsUploadToSFtp.Properties.Caption = "Upload File to SFtp directly when Submit Sales"
        Me.chkIsUploadToSFtp.Properties.ValueChecked = "Y"
        Me.chkIsUploadToSFtp.Properties.ValueUnchecked = "N"
        Me.chkIsUploadToSFtp.Size = New System.Drawing.Size(330, 20)
        Me.chkIsUploadToSFtp.TabIndex = 88
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.disk_blue_ok
        Me.btnSave.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(408, 598)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(109, 84)
        Me.btnSave.TabIndex = 94
        Me.btnSave.Text = "&Save"
        '
        'btnTestSFtpConnection
        '
        Me.btnTestSFtpConnection.Image = My.Resources.Resources.server_information
        Me.btnTestSFtpConnection.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnTestSFtpConnection.Location = New System.Drawing.Point(145, 598)
        Me.btnTestSFtpConnection.Name = "btnTestSFtpConnection"
        Me.btnTestSFtpConnection.Size = New System.Drawing.Size(188, 82)
        Me.btnTestSFtpConnection.TabIndex = 93
        Me.btnTestSFtpConnection.Text = "&Test SFtp Connection"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(350, 520)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(156, 13)
        Me.LabelControl7.TabIndex = 102
        Me.LabelControl7.Text = "SFtp Password provided by mall." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(56, 373)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(388, 13)
        Me.LabelControl6.TabIndex = 101
        Me.LabelControl6.Text = "The below information should provided by mall side. Please gather from mall side."
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Location = New System.Drawing.Point(26, 348)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(350, 19)
        Me.LabelControl5.TabIndex = 100
        Me.LabelControl5.Text = "Mall SFTP Server Connection Configuration"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(350, 489)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(162, 13)
        Me.LabelControl18.TabIndex = 99
        Me.LabelControl18.Text = "SFtp User Name provided by mall." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(57, 517)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl16.TabIndex = 98
        Me.LabelControl16.Text = "Password"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(56, 486)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl15.TabIndex = 97
        Me.LabelControl15.Text = "User Name"
        '
        'txtSFtpPassword
        '
        Me.txtSFtpPassword.Location = New System.Drawing.Point(145, 517)
        Me.txtSFtpPassword.Name = "txtSFtpPassword"
        Me.txtSFtpPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSFtpPassword.Size = New System.Drawing.Size(188, 20)
        Me.txtSFtpPassword.TabIndex = 92
        '
        'txtSFtpUserName
        '
        Me.txtSFtpUserName.Location = New System.Drawing.Point(145, 486)
        Me.txtSFtpUserName.Name = "txtSFtpUserName"
        Me.txtSFtpUserName.Size = New System.Drawing.Size(188, 20)
        Me.txtSFtpUserName.TabIndex = 91
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(100, 38)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(147, 13)
        Me.LabelControl3.TabIndex = 96
        Me.LabelControl3.Text = "* Please gather from mall side."
        '
        'txtTenantID
        '
        Me.txtTenantID.Location = New System.Drawing.Point(100, 12)
        Me.txtTenantID.Name = "txtTenantID"
        Me.txtTenantID.Size = New System.Drawing.Size(165, 20)
        Me.txtTenantID.TabIndex = 86
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(30, 15)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl1.TabIndex = 95
        Me.LabelControl1.Text = "Tenant ID"
        '
        'grdMaster
        '
        Me.grdMaster.DataSource = Me.bsMaster
        '
        '
        '
        Me.grdMaster.EmbeddedNavigator.Buttons.Append.Visible = False
        Me.grdMaster.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
        Me.grdMaster.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.grdMaster.EmbeddedNavigator.Buttons.EndEdit.Visible = False
        Me.grdMaster.EmbeddedNavigator.Buttons.First.Visible = False
        Me.grdMaster.EmbeddedNavigator.Buttons.Last.Visible = False
        Me.grdMaster.EmbeddedNavigator.Buttons.NextPage.Visible = False
        Me.grdMaster.EmbeddedNavigator.Buttons.PrevPage.Visible = False
        GridLevelNode1.RelationName = "Level1"
        Me.grdMaster.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.grdMaster.Location = New System.Drawing.Point(30, 129)
        Me.grdMaster.MainView = Me.gvMaster
        Me.grdMaster.Name = "grdMaster"
        Me.grdMaster.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1, Me.RepositoryItemCheckEdit1})
        Me.grdMaster.Size = New System.Drawing.Size(585, 159)
        Me.grdMaster.TabIndex = 109
        Me.grdMaster.UseEmbeddedNavigator = True
        Me.grdMaster.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvMaster})
        '
        'bsMaster
        '
        Me.bsMaster.DataMember = "AcMallRENNOTIXCityMallPosReg"
        Me.bsMaster.DataSource = Me.dsMaster
        '
        'dsMaster
        '
        Me.dsMaster.DataSetName = "NewDataSet"
        Me.dsMaster.Tables.AddRange(New System.Data.DataTable() {Me.AcMallRENNOTIXCityMallPosReg})
        '
        'AcMallRENNOTIXCityMallPosReg
        '
        Me.AcMallRENNOTIXCityMallPosReg.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9})
        Me.AcMallRENNOTIXCityMallPosReg.TableName = "AcMallRENNOTIXCityMallPosReg"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "AcApplicationID"
        Me.DataColumn1.DefaultValue = "1"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "POSDatabaseInstance"
        Me.DataColumn2.DefaultValue = ""
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "POSDatabaseName"
        Me.DataColumn3.DefaultValue = ""
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "POSDatabaseUserName"
        Me.DataColumn4.DefaultValue = ""
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "POSDatabasePassword"
        Me.DataColumn5.DefaultValue = ""
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "POSDatabaseIsIntegratedSecurity"
        Me.DataColumn6.DefaultValue = "Y"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "POSDatabaseConnectionString"
        Me.DataColumn7.DefaultValue = ""
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "POSDescription"
        '
        'DataColumn9
        '
        Me.DataColumn9.Caption = "Status"
        Me.DataColumn9.ColumnName = "Status"
        '
        'gvMaster
        '
        Me.gvMaster.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colAcApplicationID, Me.colPOSDatabaseInstance, Me.colPOSDatabaseName, Me.colPOSDescription, Me.colStatus})
        StyleFormatCondition1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition1.Appearance.ForeColor = System.Drawing.Color.Lime
        StyleFormatCondition1.Appearance.Options.UseFont = True
        StyleFormatCondition1.Appearance.Options.UseForeColor = True
        StyleFormatCondition1.Column = Me.colStatus
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition1.Value1 = "Connected"
        StyleFormatCondition2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        StyleFormatCondition2.Appearance.ForeColor = System.Drawing.Color.Red
        StyleFormatCondition2.Appearance.Options.UseFont = True
        StyleFormatCondition2.Appearance.Options.UseForeColor = True
        StyleFormatCondition2.Column = Me.colStatus
        StyleFormatCondition2.Condition = DevExpress.XtraGrid.FormatConditionEnum.NotEqual
        StyleFormatCondition2.Value1 = "Connected"
        Me.gvMaster.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition1, StyleFormatCondition2})
        Me.gvMaster.GridControl = Me.grdMaster
        Me.gvMaster.Name = "gvMaster"
        Me.gvMaster.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.gvMaster.OptionsBehavior.Editable = False
        Me.gvMaster.OptionsBehavior.ReadOnly = True
        Me.gvMaster.OptionsCustomization.AllowColumnMoving = False
        Me.gvMaster.OptionsCustomization.AllowFilter = False
        Me.gvMaster.OptionsCustomization.AllowGroup = False
        Me.gvMaster.OptionsCustomization.AllowQuickHideColumns = False
        Me.gvMaster.OptionsCustomization.AllowSort = False
        Me.gvMaster.OptionsFilter.AllowFilterEditor = False
        Me.gvMaster.OptionsFind.AllowFindPanel = False
        Me.gvMaster.OptionsLayout.Columns.AddNewColumns = False
        Me.gvMaster.OptionsLayout.Columns.RemoveOldColumns = False
        Me.gvMaster.OptionsMenu.EnableColumnMenu = False
        Me.gvMaster.OptionsMenu.ShowGroupSortSummaryItems = False
        Me.gvMaster.OptionsView.ColumnAutoWidth = False
        Me.gvMaster.OptionsView.ShowGroupPanel = False
        '
        'colAcApplicationID
        '
        Me.colAcApplicationID.Caption = "POS No"
        Me.colAcApplicationID.FieldName = "AcApplicationID"
        Me.colAcApplicationID.Name = "colAcApplicationID"
        Me.colAcApplicationID.Visible = True
        Me.colAcApplicationID.VisibleIndex = 0
        Me.colAcApplicationID.Width = 50
        '
        'colPOSDatabaseInstance
        '
        Me.colPOSDatabaseInstance.Caption = "Database Instance"
        Me.colPOSDatabaseInstance.FieldName = "POSDatabaseInstance"
        Me.colPOSDatabaseInstance.Name = "colPOSDatabaseInstance"
        Me.colPOSDatabaseInstance.Visible = True
        Me.colPOSDatabaseInstance.VisibleIndex = 2
        Me.colPOSDatabaseInstance.Width = 150
        '
        'colPOSDatabaseName
        '
        Me.colPOSDatabaseName.Caption = "Database Name"
        Me.colPOSDatabaseName.FieldName = "POSDatabaseName"
        Me.colPOSDatabaseName.Name = "colPOSDatabaseName"
        Me.colPOSDatabaseName.Visible = True
        Me.colPOSDatabaseName.VisibleIndex = 3
        Me.colPOSDatabaseName.Width = 115
        '
        'colPOSDescription
        '
        Me.colPOSDescription.Caption = "Description"
        Me.colPOSDescription.FieldName = "POSDescription"
        Me.colPOSDescription.Name = "colPOSDescription"
        Me.colPOSDescription.Visible = True
        Me.colPOSDescription.VisibleIndex = 1
        Me.colPOSDescription.Width = 150
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        Me.RepositoryItemTextEdit1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Caption = "Check"
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        Me.RepositoryItemCheckEdit1.ValueChecked = "Y"
        Me.RepositoryItemCheckEdit1.ValueUnchecked = "N"
        '
        'btnPOSReg
        '
        Me.btnPOSReg.Location = New System.Drawing.Point(30, 303)
        Me.btnPOSReg.Name = "btnPOSReg"
        Me.btnPOSReg.Size = New System.Drawing.Size(585, 39)
        Me.btnPOSReg.TabIndex = 110
        Me.btnPOSReg.Text = "POS Terminal Registration"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Location = New System.Drawing.Point(26, 104)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(205, 19)
        Me.LabelControl12.TabIndex = 112
        Me.LabelControl12.Text = "Registered POS Terminal"
        '
        'btnRefreshStatus
        '
        Me.btnRefreshStatus.Location = New System.Drawing.Point(496, 100)
        Me.btnRefreshStatus.Name = "btnRefreshStatus"
        Me.btnRefreshStatus.Size = New System.Drawing.Size(119, 23)
        Me.btnRefreshStatus.TabIndex = 113
        Me.btnRefreshStatus.Text = "Refresh Status"
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(145, 579)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(231, 13)
        Me.LabelControl17.TabIndex = 129
        Me.LabelControl17.Text = "* Leave Remote Path blank for default directory"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(56, 556)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl14.TabIndex = 127
        Me.LabelControl14.Text = "Remote Path"
        '
        'txtSFtpRemotePath
        '
        Me.txtSFtpRemotePath.Location = New System.Drawing.Point(145, 553)
        Me.txtSFtpRemotePath.Name = "txtSFtpRemotePath"
        Me.txtSFtpRemotePath.Size = New System.Drawing.Size(326, 20)
        Me.txtSFtpRemotePath.TabIndex = 131
        '
        'ucMallRENNOTIXCityMallFormat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtSFtpRemotePath)
        Me.Controls.Add(Me.LabelControl17)
        Me.Controls.Add(Me.LabelControl14)
        Me.Controls.Add(Me.btnRefreshStatus)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.btnPOSReg)
        Me.Controls.Add(Me.grdMaster)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.txtSFtpPortNo)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.txtFileExportDirectory)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.txtSFtpAddress)
        Me.Controls.Add(Me.chkIsUploadToSFtp)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnTestSFtpConnection)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl18)
        Me.Controls.Add(Me.LabelControl16)
        Me.Controls.Add(Me.LabelControl15)
        Me.Controls.Add(Me.txtSFtpPassword)
        Me.Controls.Add(Me.txtSFtpUserName)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.txtTenantID)
        Me.Controls.Add(Me.LabelControl1)
        Me.Name = "ucMallRENNOTIXCityMallFormat"
        Me.Size = New System.Drawing.Size(900, 700)
        CType(Me.txtSFtpPortNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileExportDirectory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSFtpAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsUploadToSFtp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSFtpPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSFtpUserName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenantID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AcMallRENNOTIXCityMallPosReg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSFtpRemotePath.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSFtpPortNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFileExportDirectory As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSFtpAddress As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkIsUploadToSFtp As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTestSFtpConnection As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSFtpPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSFtpUserName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTenantID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grdMaster As DevExpress.XtraGrid.GridControl
    Friend WithEvents bsMaster As System.Windows.Forms.BindingSource
    Friend WithEvents dsMaster As System.Data.DataSet
    Friend WithEvents AcMallRENNOTIXCityMallPosReg As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents gvMaster As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnPOSReg As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents colAcApplicationID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPOSDatabaseInstance As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPOSDatabaseName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPOSDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnRefreshStatus As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSFtpRemotePath As DevExpress.XtraEditors.TextEdit

End Class
