<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class smpsi20080MallParadigm
    Inherits smpsi20030MallBased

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(smpsi20080MallParadigm))
        Me.ImageSlider1 = New DevExpress.XtraEditors.Controls.ImageSlider()
        Me.UcMallParadigmFormat1 = New ucMallParadigmFormat()
        Me.bvcMain.SuspendLayout()
        Me.BackstageViewClientControlAboutMall.SuspendLayout()
        Me.BackstageViewClientControlSettings.SuspendLayout()
        Me.BackstageViewClientControlTheAPI.SuspendLayout()
        CType(Me.ImageSlider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bvcMain
        '
        Me.bvcMain.SelectedTabIndex = 2
        Me.bvcMain.Size = New System.Drawing.Size(790, 700)
        '
        'BackstageViewClientControlAboutMall
        '
        Me.BackstageViewClientControlAboutMall.Controls.Add(Me.ImageSlider1)
        Me.BackstageViewClientControlAboutMall.Location = New System.Drawing.Point(162, 0)
        Me.BackstageViewClientControlAboutMall.Size = New System.Drawing.Size(628, 700)
        '
        'BackstageViewClientControlSettings
        '
        Me.BackstageViewClientControlSettings.Controls.Add(Me.UcMallParadigmFormat1)
        Me.BackstageViewClientControlSettings.Location = New System.Drawing.Point(162, 0)
        Me.BackstageViewClientControlSettings.Size = New System.Drawing.Size(628, 700)
        '
        'BackstageViewClientControlTheAPI
        '
        Me.BackstageViewClientControlTheAPI.Location = New System.Drawing.Point(162, 0)
        Me.BackstageViewClientControlTheAPI.Size = New System.Drawing.Size(628, 700)
        '
        'ImageSlider1
        '
        Me.ImageSlider1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImageSlider1.Images.Add(CType(resources.GetObject("ImageSlider1.Images"), System.Drawing.Image))
        Me.ImageSlider1.LayoutMode = DevExpress.Utils.Drawing.ImageLayoutMode.Stretch
        Me.ImageSlider1.Location = New System.Drawing.Point(0, 0)
        Me.ImageSlider1.Name = "ImageSlider1"
        Me.ImageSlider1.Size = New System.Drawing.Size(628, 700)
        Me.ImageSlider1.TabIndex = 0
        Me.ImageSlider1.Text = "ImageSlider1"
        '
        'UcMallParadigmFormat1
        '
        Me.UcMallParadigmFormat1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcMallParadigmFormat1.Location = New System.Drawing.Point(0, 0)
        Me.UcMallParadigmFormat1.MallName = Nothing
        Me.UcMallParadigmFormat1.Name = "UcMallParadigmFormat1"
        Me.UcMallParadigmFormat1.Size = New System.Drawing.Size(628, 700)
        Me.UcMallParadigmFormat1.TabIndex = 0
        '
        'smpsi20080MallParadigm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(790, 700)
        Me.Name = "smpsi20080MallParadigm"
        Me.bvcMain.ResumeLayout(False)
        Me.BackstageViewClientControlAboutMall.ResumeLayout(False)
        Me.BackstageViewClientControlSettings.ResumeLayout(False)
        Me.BackstageViewClientControlTheAPI.ResumeLayout(False)
        CType(Me.ImageSlider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageSlider1 As DevExpress.XtraEditors.Controls.ImageSlider
    Friend WithEvents UcMallParadigmFormat1 As SmartMallPOSSalesSubmit.ucMallParadigmFormat
End Class
