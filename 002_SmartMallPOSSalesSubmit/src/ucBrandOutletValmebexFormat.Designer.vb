<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucBrandOutletValmebexFormat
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
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtValmebexILN = New DevExpress.XtraEditors.TextEdit()
        Me.txtTradingPartnerILN = New DevExpress.XtraEditors.TextEdit()
        Me.txtShipToID = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSoldToID = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFileExportDirectory = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.chkIsUploadToSFtp = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSFtpPortNo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSFtpAddress = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSFtpPassword = New DevExpress.XtraEditors.TextEdit()
        Me.txtSFtpUserName = New DevExpress.XtraEditors.TextEdit()
        Me.btnTestSFtpConnection = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSFtpRemotePath = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.txtValmebexILN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTradingPartnerILN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShipToID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoldToID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileExportDirectory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsUploadToSFtp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSFtpPortNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSFtpAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSFtpPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSFtpUserName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSFtpRemotePath.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(31, 226)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(288, 13)
        Me.LabelControl6.TabIndex = 108
        Me.LabelControl6.Text = "The below information provided by brand outlet server side."
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Location = New System.Drawing.Point(31, 191)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(415, 19)
        Me.LabelControl5.TabIndex = 107
        Me.LabelControl5.Text = "Brand Outlet SFtp Server Connection Configuration"
        '
        'txtValmebexILN
        '
        Me.txtValmebexILN.Location = New System.Drawing.Point(133, 102)
        Me.txtValmebexILN.Name = "txtValmebexILN"
        Me.txtValmebexILN.Size = New System.Drawing.Size(147, 20)
        Me.txtValmebexILN.TabIndex = 106
        '
        'txtTradingPartnerILN
        '
        Me.txtTradingPartnerILN.Location = New System.Drawing.Point(133, 76)
        Me.txtTradingPartnerILN.Name = "txtTradingPartnerILN"
        Me.txtTradingPartnerILN.Size = New System.Drawing.Size(147, 20)
        Me.txtTradingPartnerILN.TabIndex = 105
        '
        'txtShipToID
        '
        Me.txtShipToID.Location = New System.Drawing.Point(133, 50)
        Me.txtShipToID.Name = "txtShipToID"
        Me.txtShipToID.Size = New System.Drawing.Size(147, 20)
        Me.txtShipToID.TabIndex = 104
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(31, 105)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl4.TabIndex = 103
        Me.LabelControl4.Text = "Valmebex ILN"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(31, 79)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl3.TabIndex = 102
        Me.LabelControl3.Text = "Trading Partner ILN"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(31, 53)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl2.TabIndex = 101
        Me.LabelControl2.Text = "Ship To ID"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(31, 27)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl1.TabIndex = 100
        Me.LabelControl1.Text = "Sold To ID"
        '
        'txtSoldToID
        '
        Me.txtSoldToID.Location = New System.Drawing.Point(133, 24)
        Me.txtSoldToID.Name = "txtSoldToID"
        Me.txtSoldToID.Size = New System.Drawing.Size(147, 20)
        Me.txtSoldToID.TabIndex = 99
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(133, 154)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(296, 13)
        Me.LabelControl11.TabIndex = 98
        Me.LabelControl11.Text = "* Generated file will be able to located in the directory above."
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(31, 131)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl10.TabIndex = 97
        Me.LabelControl10.Text = "File Export To"
        '
        'txtFileExportDirectory
        '
        Me.txtFileExportDirectory.Location = New System.Drawing.Point(133, 128)
        Me.txtFileExportDirectory.Name = "txtFileExportDirectory"
        Me.txtFileExportDirectory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFileExportDirectory.Size = New System.Drawing.Size(421, 20)
        Me.txtFileExportDirectory.TabIndex = 96
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.disk_blue_ok
        Me.btnSave.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnSave.Location = New System.Drawing.Point(445, 470)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(109, 84)
        Me.btnSave.TabIndex = 109
        Me.btnSave.Text = "&Save"
        '
        'chkIsUploadToSFtp
        '
        Me.chkIsUploadToSFtp.EditValue = "N"
        Me.chkIsUploadToSFtp.Location = New System.Drawing.Point(29, 245)
        Me.chkIsUploadToSFtp.Name = "chkIsUploadToSFtp"
        Me.chkIsUploadToSFtp.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.chkIsUploadToSFtp.Properties.Appearance.Options.UseFont = True
        Me.chkIsUploadToSFtp.Properties.Caption = "Upload File to SFtp directly when Submit Sales"
        Me.chkIsUploadToSFtp.Properties.ValueChecked = "Y"
        Me.chkIsUploadToSFtp.Properties.ValueUnchecked = "N"
        Me.chkIsUploadToSFtp.Size = New System.Drawing.Size(330, 20)
        Me.chkIsUploadToSFtp.TabIndex = 110
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(325, 305)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(85, 26)
        Me.LabelControl7.TabIndex = 122
        Me.LabelControl7.Text = "SFtp Port Number " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Eg: 22"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(31, 306)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl8.TabIndex = 121
        Me.LabelControl8.Text = "sFtp Port Number"
        '
        'txtSFtpPortNo
        '
        Me.txtSFtpPortNo.Location = New System.Drawing.Point(120, 306)
        Me.txtSFtpPortNo.Name = "txtSFtpPortNo"
        Me.txtSFtpPortNo.Size = New System.Drawing.Size(188, 20)
        Me.txtSFtpPortNo.TabIndex = 112
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(325, 270)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(97, 26)
        Me.LabelControl9.TabIndex = 120
        Me.LabelControl9.Text = "SFtp Url" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Eg: 203.0.113.10"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(31, 271)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl12.TabIndex = 119
        Me.LabelControl12.Text = "sFtp Address"
        '
        'txtSFtpAddress
        '
        Me.txtSFtpAddress.Location = New System.Drawing.Point(120, 271)
        Me.txtSFtpAddress.Name = "txtSFtpAddress"
        Me.txtSFtpAddress.Size = New System.Drawing.Size(188, 20)
        Me.txtSFtpAddress.TabIndex = 111
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(325, 385)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl13.TabIndex = 118
        Me.LabelControl13.Text = "SFtp Password"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(325, 347)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(77, 13)
        Me.LabelControl18.TabIndex = 117
        Me.LabelControl18.Text = "SFtp User Name"
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(33, 385)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl16.TabIndex = 116
        Me.LabelControl16.Text = "Password"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(31, 344)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl15.TabIndex = 115
        Me.LabelControl15.Text = "User Name"
        '
        'txtSFtpPassword
        '
        Me.txtSFtpPassword.Location = New System.Drawing.Point(120, 382)
        Me.txtSFtpPassword.Name = "txtSFtpPassword"
        Me.txtSFtpPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSFtpPassword.Size = New System.Drawing.Size(188, 20)
        Me.txtSFtpPassword.TabIndex = 114
        '
        'txtSFtpUserName
        '
        Me.txtSFtpUserName.Location = New System.Drawing.Point(120, 344)
        Me.txtSFtpUserName.Name = "txtSFtpUserName"
        Me.txtSFtpUserName.Size = New System.Drawing.Size(188, 20)
        Me.txtSFtpUserName.TabIndex = 113
        '
        'btnTestSFtpConnection
        '
        Me.btnTestSFtpConnection.Image = My.Resources.Resources.server_information
        Me.btnTestSFtpConnection.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnTestSFtpConnection.Location = New System.Drawing.Point(120, 470)
        Me.btnTestSFtpConnection.Name = "btnTestSFtpConnection"
        Me.btnTestSFtpConnection.Size = New System.Drawing.Size(188, 84)
        Me.btnTestSFtpConnection.TabIndex = 123
        Me.btnTestSFtpConnection.Text = "&Test SFtp Connection"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(31, 423)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl14.TabIndex = 124
        Me.LabelControl14.Text = "Remote Path"
        '
        'txtSFtpRemotePath
        '
        Me.txtSFtpRemotePath.Location = New System.Drawing.Point(120, 420)
        Me.txtSFtpRemotePath.Name = "txtSFtpRemotePath"
        Me.txtSFtpRemotePath.Size = New System.Drawing.Size(326, 20)
        Me.txtSFtpRemotePath.TabIndex = 125
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(120, 446)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(231, 13)
        Me.LabelControl17.TabIndex = 126
        Me.LabelControl17.Text = "* Leave Remote Path blank for default directory"
        '
        'ucBrandOutletValmebexFormat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LabelControl17)
        Me.Controls.Add(Me.txtSFtpRemotePath)
        Me.Controls.Add(Me.LabelControl14)
        Me.Controls.Add(Me.btnTestSFtpConnection)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.txtSFtpPortNo)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.txtSFtpAddress)
        Me.Controls.Add(Me.LabelControl13)
        Me.Controls.Add(Me.LabelControl18)
        Me.Controls.Add(Me.LabelControl16)
        Me.Controls.Add(Me.LabelControl15)
        Me.Controls.Add(Me.txtSFtpPassword)
        Me.Controls.Add(Me.txtSFtpUserName)
        Me.Controls.Add(Me.chkIsUploadToSFtp)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.txtValmebexILN)
        Me.Controls.Add(Me.txtTradingPartnerILN)
        Me.Controls.Add(Me.txtShipToID)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.txtSoldToID)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.txtFileExportDirectory)
        Me.Name = "ucBrandOutletValmebexFormat"
        Me.Size = New System.Drawing.Size(578, 567)
        CType(Me.txtValmebexILN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTradingPartnerILN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShipToID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoldToID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileExportDirectory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsUploadToSFtp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSFtpPortNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSFtpAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSFtpPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSFtpUserName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSFtpRemotePath.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtValmebexILN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTradingPartnerILN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtShipToID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSoldToID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFileExportDirectory As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkIsUploadToSFtp As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSFtpPortNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSFtpAddress As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSFtpPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSFtpUserName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnTestSFtpConnection As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSFtpRemotePath As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl

End Class
