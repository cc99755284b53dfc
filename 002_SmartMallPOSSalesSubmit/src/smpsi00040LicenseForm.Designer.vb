<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class smpsi00040LicenseForm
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblLicense = New DevExpress.XtraEditors.LabelControl()
        Me.btnActivate = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'lblLicense
        '
        Me.lblLicense.AutoSize = False
        Me.lblLicense.Location = New System.Drawing.Point(20, 20)
        Me.lblLicense.Name = "lblLicense"
        Me.lblLicense.Size = New System.Drawing.Size(460, 140)
        Me.lblLicense.TabIndex = 0
        '
        'btnActivate
        '
        Me.btnActivate.Location = New System.Drawing.Point(274, 172)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(100, 28)
        Me.btnActivate.TabIndex = 1
        Me.btnActivate.Text = "Activate"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(380, 172)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 28)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        '
        'smpsi00040LicenseForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(500, 214)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnActivate)
        Me.Controls.Add(Me.lblLicense)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "smpsi00040LicenseForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "License"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblLicense As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnActivate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
End Class
