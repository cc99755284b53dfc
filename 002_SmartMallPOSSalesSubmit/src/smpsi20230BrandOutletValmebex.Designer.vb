<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class smpsi20230BrandOutletValmebex
    Inherits SmartMallPOSSalesSubmit.smpsi20220BrandOutletBased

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
        Me.UcBrandOutletValmebexFormat1 = New SmartMallPOSSalesSubmit.ucBrandOutletValmebexFormat()
        Me.bvcMain.SuspendLayout()
        Me.BackstageViewClientControlSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackstageViewClientControlSettings
        '
        Me.BackstageViewClientControlSettings.Controls.Add(Me.UcBrandOutletValmebexFormat1)
        Me.BackstageViewClientControlSettings.Location = New System.Drawing.Point(147, 0)
        Me.BackstageViewClientControlSettings.Size = New System.Drawing.Size(643, 568)
        '
        'UcBrandOutletValmebexFormat1
        '
        Me.UcBrandOutletValmebexFormat1.BrandOutletName = Nothing
        Me.UcBrandOutletValmebexFormat1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcBrandOutletValmebexFormat1.Location = New System.Drawing.Point(0, 0)
        Me.UcBrandOutletValmebexFormat1.Name = "UcBrandOutletValmebexFormat1"
        Me.UcBrandOutletValmebexFormat1.Size = New System.Drawing.Size(643, 568)
        Me.UcBrandOutletValmebexFormat1.TabIndex = 0
        '
        'smpsi20230BrandOutletValmebex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(790, 568)
        Me.Name = "smpsi20230BrandOutletValmebex"
        Me.bvcMain.ResumeLayout(False)
        Me.BackstageViewClientControlSettings.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UcBrandOutletValmebexFormat1 As SmartMallPOSSalesSubmit.ucBrandOutletValmebexFormat
End Class
