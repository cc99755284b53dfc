<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucMallWestCoastPlazaFormat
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
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTestPOSConnection = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFtpPassword = New DevExpress.XtraEditors.TextEdit()
        Me.txtFtpUserName = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTenantID = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.chkIsUploadToFtp = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFtpAddress = New DevExpress.XtraEditors.TextEdit()
        Me.txtFileExportDirectory = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFtpPortNo = New DevExpress.XtraEditors.TextEdit()
        CType(Me.txtFtpPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFtpUserName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenantID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsUploadToFtp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFtpAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileExportDirectory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFtpPortNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.disk_blue_ok
        Me.btnSave.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnSave.Location = New System.Drawing.Point(438, 461)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(109, 84)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "&Save"
        '
        'btnTestPOSConnection
        '
        Me.btnTestPOSConnection.Image = My.Resources.Resources.server_information
        Me.btnTestPOSConnection.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnTestPOSConnection.Location = New System.Drawing.Point(175, 461)
        Me.btnTestPOSConnection.Name = "btnTestPOSConnection"
        Me.btnTestPOSConnection.Size = New System.Drawing.Size(188, 84)
        Me.btnTestPOSConnection.TabIndex = 8
        Me.btnTestPOSConnection.Text = "&Test Ftp Connection"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(380, 408)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(150, 13)
        Me.LabelControl7.TabIndex = 73
        Me.LabelControl7.Text = "Ftp Password provided by mall." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(86, 201)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(388, 13)
        Me.LabelControl6.TabIndex = 72
        Me.LabelControl6.Text = "The below information should provided by mall side. Please gather from mall side."
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Location = New System.Drawing.Point(56, 160)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(340, 19)
        Me.LabelControl5.TabIndex = 71
        Me.LabelControl5.Text = "Mall FTP Server Connection Configuration"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(380, 362)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(156, 13)
        Me.LabelControl18.TabIndex = 70
        Me.LabelControl18.Text = "Ftp User Name provided by mall." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(87, 405)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl16.TabIndex = 68
        Me.LabelControl16.Text = "Password"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(86, 359)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl15.TabIndex = 67
        Me.LabelControl15.Text = "User Name"
        '
        'txtFtpPassword
        '
        Me.txtFtpPassword.Location = New System.Drawing.Point(175, 405)
        Me.txtFtpPassword.Name = "txtFtpPassword"
        Me.txtFtpPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtFtpPassword.Size = New System.Drawing.Size(188, 20)
        Me.txtFtpPassword.TabIndex = 7
        '
        'txtFtpUserName
        '
        Me.txtFtpUserName.Location = New System.Drawing.Point(175, 359)
        Me.txtFtpUserName.Name = "txtFtpUserName"
        Me.txtFtpUserName.Size = New System.Drawing.Size(188, 20)
        Me.txtFtpUserName.TabIndex = 6
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(126, 60)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(147, 13)
        Me.LabelControl3.TabIndex = 56
        Me.LabelControl3.Text = "* Please gather from mall side."
        '
        'txtTenantID
        '
        Me.txtTenantID.Location = New System.Drawing.Point(126, 34)
        Me.txtTenantID.Name = "txtTenantID"
        Me.txtTenantID.Size = New System.Drawing.Size(165, 20)
        Me.txtTenantID.TabIndex = 0
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(56, 37)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl1.TabIndex = 52
        Me.LabelControl1.Text = "Tenant ID"
        '
        'chkIsUploadToFtp
        '
        Me.chkIsUploadToFtp.EditValue = "N"
        Me.chkIsUploadToFtp.Location = New System.Drawing.Point(84, 236)
        Me.chkIsUploadToFtp.Name = "chkIsUploadToFtp"
        Me.chkIsUploadToFtp.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.chkIsUploadToFtp.Properties.Appearance.Options.UseFont = True
        Me.chkIsUploadToFtp.Properties.Caption = "Upload File to Ftp directly when Submit Sales"
        Me.chkIsUploadToFtp.Properties.ValueChecked = "Y"
        Me.chkIsUploadToFtp.Properties.ValueUnchecked = "N"
        Me.chkIsUploadToFtp.Size = New System.Drawing.Size(330, 21)
        Me.chkIsUploadToFtp.TabIndex = 3
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(380, 277)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(130, 26)
        Me.LabelControl8.TabIndex = 79
        Me.LabelControl8.Text = "Ftp Url provided by mall. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Eg:  ftp://203.0.113.10/ "
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(86, 278)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl9.TabIndex = 78
        Me.LabelControl9.Text = "Ftp Address"
        '
        'txtFtpAddress
        '
        Me.txtFtpAddress.Location = New System.Drawing.Point(175, 278)
        Me.txtFtpAddress.Name = "txtFtpAddress"
        Me.txtFtpAddress.Size = New System.Drawing.Size(188, 20)
        Me.txtFtpAddress.TabIndex = 4
        '
        'txtFileExportDirectory
        '
        Me.txtFileExportDirectory.Location = New System.Drawing.Point(126, 96)
        Me.txtFileExportDirectory.Name = "txtFileExportDirectory"
        Me.txtFileExportDirectory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFileExportDirectory.Size = New System.Drawing.Size(421, 20)
        Me.txtFileExportDirectory.TabIndex = 2
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(56, 99)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl10.TabIndex = 81
        Me.LabelControl10.Text = "File Export To"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(126, 122)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(296, 13)
        Me.LabelControl11.TabIndex = 82
        Me.LabelControl11.Text = "* Generated file will be able to located in the directory above."
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(380, 317)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(164, 26)
        Me.LabelControl2.TabIndex = 85
        Me.LabelControl2.Text = "Ftp Port Number provided by mall. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Eg:  21"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(86, 318)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl4.TabIndex = 84
        Me.LabelControl4.Text = "Ftp Port Number"
        '
        'txtFtpPortNo
        '
        Me.txtFtpPortNo.Location = New System.Drawing.Point(175, 318)
        Me.txtFtpPortNo.Name = "txtFtpPortNo"
        Me.txtFtpPortNo.Size = New System.Drawing.Size(188, 20)
        Me.txtFtpPortNo.TabIndex = 5
        '
        'ucMallGHLFormat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.txtFtpPortNo)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.txtFileExportDirectory)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.txtFtpAddress)
        Me.Controls.Add(Me.chkIsUploadToFtp)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnTestPOSConnection)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl18)
        Me.Controls.Add(Me.LabelControl16)
        Me.Controls.Add(Me.LabelControl15)
        Me.Controls.Add(Me.txtFtpPassword)
        Me.Controls.Add(Me.txtFtpUserName)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.txtTenantID)
        Me.Controls.Add(Me.LabelControl1)
        Me.Name = "ucMallGHLFormat"
        Me.Size = New System.Drawing.Size(578, 567)
        CType(Me.txtFtpPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFtpUserName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenantID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsUploadToFtp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFtpAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileExportDirectory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFtpPortNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTestPOSConnection As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFtpPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFtpUserName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTenantID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkIsUploadToFtp As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFtpAddress As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFileExportDirectory As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFtpPortNo As DevExpress.XtraEditors.TextEdit
End Class
