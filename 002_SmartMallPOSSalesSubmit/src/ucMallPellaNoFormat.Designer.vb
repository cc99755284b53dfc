<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucMallPellaNoFormat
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
        Me.cboDatabaseName = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboDatabaseInstanceName = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.chkIntegratedSecurity = New DevExpress.XtraEditors.CheckEdit()
        Me.txtConnectionString = New DevExpress.XtraEditors.TextEdit()
        Me.txtPassword = New DevExpress.XtraEditors.TextEdit()
        Me.txtUserName = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.btnTestServerConnection = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.chkMethodOpt1 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkMethodOpt2 = New DevExpress.XtraEditors.CheckEdit()
        Me.lblAuthentication = New DevExpress.XtraEditors.LabelControl()
        Me.txtAuthentication = New DevExpress.XtraEditors.TextEdit()
        Me.btnValidateKey = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.cboDatabaseName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDatabaseInstanceName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIntegratedSecurity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConnectionString.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMethodOpt1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMethodOpt2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAuthentication.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboDatabaseName
        '
        Me.cboDatabaseName.Location = New System.Drawing.Point(216, 148)
        Me.cboDatabaseName.Name = "cboDatabaseName"
        Me.cboDatabaseName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDatabaseName.Size = New System.Drawing.Size(188, 20)
        Me.cboDatabaseName.TabIndex = 35
        '
        'cboDatabaseInstanceName
        '
        Me.cboDatabaseInstanceName.Location = New System.Drawing.Point(216, 107)
        Me.cboDatabaseInstanceName.Name = "cboDatabaseInstanceName"
        Me.cboDatabaseInstanceName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDatabaseInstanceName.Size = New System.Drawing.Size(188, 20)
        Me.cboDatabaseInstanceName.TabIndex = 34
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(421, 190)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(186, 13)
        Me.LabelControl18.TabIndex = 46
        Me.LabelControl18.Text = "Database User Name provided by mall."
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(421, 151)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(194, 13)
        Me.LabelControl17.TabIndex = 45
        Me.LabelControl17.Text = "Target database name provided by mall."
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(66, 234)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl16.TabIndex = 44
        Me.LabelControl16.Text = "Password"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(65, 190)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl15.TabIndex = 43
        Me.LabelControl15.Text = "User Name"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(66, 149)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(76, 13)
        Me.LabelControl14.TabIndex = 42
        Me.LabelControl14.Text = "Database Name"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(421, 108)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(169, 26)
        Me.LabelControl13.TabIndex = 41
        Me.LabelControl13.Text = "Data source of database, usually is " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "IP address which provided by mall."
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(66, 110)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(121, 13)
        Me.LabelControl12.TabIndex = 40
        Me.LabelControl12.Text = "Database Instance Name"
        '
        'chkIntegratedSecurity
        '
        Me.chkIntegratedSecurity.EditValue = "Y"
        Me.chkIntegratedSecurity.Location = New System.Drawing.Point(214, 261)
        Me.chkIntegratedSecurity.Name = "chkIntegratedSecurity"
        Me.chkIntegratedSecurity.Properties.Caption = "Integrated Security"
        Me.chkIntegratedSecurity.Properties.ValueChecked = "Y"
        Me.chkIntegratedSecurity.Properties.ValueUnchecked = "N"
        Me.chkIntegratedSecurity.Size = New System.Drawing.Size(276, 19)
        Me.chkIntegratedSecurity.TabIndex = 38
        '
        'txtConnectionString
        '
        Me.txtConnectionString.Location = New System.Drawing.Point(59, 286)
        Me.txtConnectionString.Name = "txtConnectionString"
        Me.txtConnectionString.Properties.ReadOnly = True
        Me.txtConnectionString.Size = New System.Drawing.Size(531, 20)
        Me.txtConnectionString.TabIndex = 39
        Me.txtConnectionString.Visible = False
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(216, 235)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(188, 20)
        Me.txtPassword.TabIndex = 37
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(216, 191)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(188, 20)
        Me.txtUserName.TabIndex = 36
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Location = New System.Drawing.Point(35, 48)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(386, 19)
        Me.LabelControl5.TabIndex = 47
        Me.LabelControl5.Text = "Mall Database Server Connection Configuration"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(65, 79)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(388, 13)
        Me.LabelControl6.TabIndex = 48
        Me.LabelControl6.Text = "The below information should provided by mall side. Please gather from mall side."
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(421, 238)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(180, 13)
        Me.LabelControl7.TabIndex = 49
        Me.LabelControl7.Text = "Database Password provided by mall."
        '
        'btnTestServerConnection
        '
        Me.btnTestServerConnection.Image = My.Resources.Resources.server_information
        Me.btnTestServerConnection.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnTestServerConnection.Location = New System.Drawing.Point(216, 312)
        Me.btnTestServerConnection.Name = "btnTestServerConnection"
        Me.btnTestServerConnection.Size = New System.Drawing.Size(188, 84)
        Me.btnTestServerConnection.TabIndex = 50
        Me.btnTestServerConnection.Text = "&Test Mall Database Connection"
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.disk_blue_ok
        Me.btnSave.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnSave.Location = New System.Drawing.Point(498, 446)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(109, 84)
        Me.btnSave.TabIndex = 51
        Me.btnSave.Text = "&Save"
        '
        'chkMethodOpt1
        '
        Me.chkMethodOpt1.Location = New System.Drawing.Point(33, 18)
        Me.chkMethodOpt1.Name = "chkMethodOpt1"
        Me.chkMethodOpt1.Properties.Caption = "Method Option 1 : BUCC SQL Server "
        Me.chkMethodOpt1.Size = New System.Drawing.Size(198, 19)
        Me.chkMethodOpt1.TabIndex = 52
        '
        'chkMethodOpt2
        '
        Me.chkMethodOpt2.Location = New System.Drawing.Point(33, 427)
        Me.chkMethodOpt2.Name = "chkMethodOpt2"
        Me.chkMethodOpt2.Properties.Caption = "Method Option 2 : RESTful API"
        Me.chkMethodOpt2.Size = New System.Drawing.Size(172, 19)
        Me.chkMethodOpt2.TabIndex = 53
        '
        'lblAuthentication
        '
        Me.lblAuthentication.Location = New System.Drawing.Point(65, 452)
        Me.lblAuthentication.Name = "lblAuthentication"
        Me.lblAuthentication.Size = New System.Drawing.Size(91, 13)
        Me.lblAuthentication.TabIndex = 57
        Me.lblAuthentication.Text = "Authentication Key"
        '
        'txtAuthentication
        '
        Me.txtAuthentication.Location = New System.Drawing.Point(216, 449)
        Me.txtAuthentication.Name = "txtAuthentication"
        Me.txtAuthentication.Size = New System.Drawing.Size(188, 20)
        Me.txtAuthentication.TabIndex = 58
        '
        'btnValidateKey
        '
        Me.btnValidateKey.Location = New System.Drawing.Point(216, 475)
        Me.btnValidateKey.Name = "btnValidateKey"
        Me.btnValidateKey.Size = New System.Drawing.Size(186, 30)
        Me.btnValidateKey.TabIndex = 59
        Me.btnValidateKey.Text = "Validate Authentication Key"
        '
        'ucMallPellaNoFormat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnValidateKey)
        Me.Controls.Add(Me.txtAuthentication)
        Me.Controls.Add(Me.lblAuthentication)
        Me.Controls.Add(Me.chkMethodOpt2)
        Me.Controls.Add(Me.chkMethodOpt1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnTestServerConnection)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.cboDatabaseName)
        Me.Controls.Add(Me.cboDatabaseInstanceName)
        Me.Controls.Add(Me.LabelControl18)
        Me.Controls.Add(Me.LabelControl17)
        Me.Controls.Add(Me.LabelControl16)
        Me.Controls.Add(Me.LabelControl15)
        Me.Controls.Add(Me.LabelControl14)
        Me.Controls.Add(Me.LabelControl13)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.chkIntegratedSecurity)
        Me.Controls.Add(Me.txtConnectionString)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtUserName)
        Me.Name = "ucMallPellaNoFormat"
        Me.Size = New System.Drawing.Size(657, 567)
        CType(Me.cboDatabaseName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDatabaseInstanceName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIntegratedSecurity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConnectionString.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMethodOpt1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMethodOpt2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthentication.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboDatabaseName As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboDatabaseInstanceName As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkIntegratedSecurity As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtConnectionString As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtUserName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnTestServerConnection As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkMethodOpt1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkMethodOpt2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblAuthentication As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAuthentication As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnValidateKey As DevExpress.XtraEditors.SimpleButton

End Class
