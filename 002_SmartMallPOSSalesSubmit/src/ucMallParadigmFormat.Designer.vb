<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucMallParadigmFormat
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
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFileExportDirectory = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTenantID = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileExportDirectory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenantID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(313, 331)
        Me.LayoutControlGroup1.Text = "LayoutControlGroup1"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(114, 115)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(296, 26)
        Me.LabelControl11.TabIndex = 105
        Me.LabelControl11.Text = "* Generated file will be able to located in the directory above." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Default directory " & _
            "given by mall is C:\ICMSSales\Upload"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(44, 92)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl10.TabIndex = 104
        Me.LabelControl10.Text = "File Export To"
        '
        'txtFileExportDirectory
        '
        Me.txtFileExportDirectory.Location = New System.Drawing.Point(114, 89)
        Me.txtFileExportDirectory.Name = "txtFileExportDirectory"
        Me.txtFileExportDirectory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFileExportDirectory.Size = New System.Drawing.Size(421, 20)
        Me.txtFileExportDirectory.TabIndex = 85
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.disk_blue_ok
        Me.btnSave.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnSave.Location = New System.Drawing.Point(426, 455)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(109, 84)
        Me.btnSave.TabIndex = 91
        Me.btnSave.Text = "&Save"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(114, 54)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(147, 13)
        Me.LabelControl3.TabIndex = 94
        Me.LabelControl3.Text = "* Please gather from mall side."
        '
        'txtTenantID
        '
        Me.txtTenantID.Location = New System.Drawing.Point(114, 28)
        Me.txtTenantID.Name = "txtTenantID"
        Me.txtTenantID.Size = New System.Drawing.Size(165, 20)
        Me.txtTenantID.TabIndex = 83
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(44, 31)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl1.TabIndex = 92
        Me.LabelControl1.Text = "Tenant ID"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Location = New System.Drawing.Point(44, 195)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(507, 26)
        Me.LabelControl2.TabIndex = 106
        Me.LabelControl2.Text = "Reminder: Does the program given by Paradigm Mall named iCMS Data Interface Progr" & _
            "am " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "been installed? If not, please check it out from Mall API."
        '
        'ucMallParadigmFormat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.txtFileExportDirectory)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.txtTenantID)
        Me.Controls.Add(Me.LabelControl1)
        Me.Name = "ucMallParadigmFormat"
        Me.Size = New System.Drawing.Size(578, 567)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileExportDirectory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenantID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFileExportDirectory As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTenantID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
End Class
