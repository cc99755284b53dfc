<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class smpsi00030ProcessLog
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
        Me.txtProcessLog = New System.Windows.Forms.TextBox()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'txtProcessLog
        '
        Me.txtProcessLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProcessLog.Location = New System.Drawing.Point(12, 12)
        Me.txtProcessLog.Multiline = True
        Me.txtProcessLog.Name = "txtProcessLog"
        Me.txtProcessLog.ReadOnly = True
        Me.txtProcessLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtProcessLog.Size = New System.Drawing.Size(560, 400)
        Me.txtProcessLog.TabIndex = 0
        Me.txtProcessLog.WordWrap = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(472, 420)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 28)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'smpsi00030ProcessLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(584, 460)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.txtProcessLog)
        Me.Name = "smpsi00030ProcessLog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Process Log"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtProcessLog As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
End Class
