<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class smpsi20220BrandOutletBased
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(smpsi20220BrandOutletBased))
        Me.BackstageViewTabItem1 = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.BackstageViewTabItem2 = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.BackstageViewTabItem3 = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.BackstageViewTabItem4 = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.bvcMain = New DevExpress.XtraBars.Ribbon.BackstageViewControl()
        Me.BackstageViewClientControlSettings = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.BackstageViewTabItemSettings = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.BackstageViewItemSeparator1 = New DevExpress.XtraBars.Ribbon.BackstageViewItemSeparator()
        Me.BackstageViewButtonItemClose = New DevExpress.XtraBars.Ribbon.BackstageViewButtonItem()
        Me.bvcMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackstageViewTabItem1
        '
        Me.BackstageViewTabItem1.Caption = "BackstageViewTabItem1"
        Me.BackstageViewTabItem1.Name = "BackstageViewTabItem1"
        Me.BackstageViewTabItem1.Selected = False
        '
        'BackstageViewTabItem2
        '
        Me.BackstageViewTabItem2.Caption = "BackstageViewTabItem2"
        Me.BackstageViewTabItem2.Name = "BackstageViewTabItem2"
        Me.BackstageViewTabItem2.Selected = False
        '
        'BackstageViewTabItem3
        '
        Me.BackstageViewTabItem3.Caption = "BackstageViewTabItem3"
        Me.BackstageViewTabItem3.Name = "BackstageViewTabItem3"
        Me.BackstageViewTabItem3.Selected = False
        '
        'BackstageViewTabItem4
        '
        Me.BackstageViewTabItem4.Caption = "BackstageViewTabItem4"
        Me.BackstageViewTabItem4.Name = "BackstageViewTabItem4"
        Me.BackstageViewTabItem4.Selected = False
        '
        'bvcMain
        '
        Me.bvcMain.ColorScheme = DevExpress.XtraBars.Ribbon.RibbonControlColorScheme.[Default]
        Me.bvcMain.Controls.Add(Me.BackstageViewClientControlSettings)
        Me.bvcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bvcMain.Items.Add(Me.BackstageViewTabItemSettings)
        Me.bvcMain.Items.Add(Me.BackstageViewItemSeparator1)
        Me.bvcMain.Items.Add(Me.BackstageViewButtonItemClose)
        Me.bvcMain.Location = New System.Drawing.Point(0, 0)
        Me.bvcMain.Name = "bvcMain"
        Me.bvcMain.SelectedTab = Nothing
        Me.bvcMain.Size = New System.Drawing.Size(790, 568)
        Me.bvcMain.TabIndex = 0
        Me.bvcMain.Text = "BackstageViewControl1"
        '
        'BackstageViewClientControlSettings
        '
        Me.BackstageViewClientControlSettings.Location = New System.Drawing.Point(147, 0)
        Me.BackstageViewClientControlSettings.Name = "BackstageViewClientControlSettings"
        Me.BackstageViewClientControlSettings.Size = New System.Drawing.Size(643, 568)
        Me.BackstageViewClientControlSettings.TabIndex = 2
        '
        'BackstageViewTabItemSettings
        '
        Me.BackstageViewTabItemSettings.Caption = "Settings"
        Me.BackstageViewTabItemSettings.ContentControl = Me.BackstageViewClientControlSettings
        Me.BackstageViewTabItemSettings.Glyph = My.Resources.Resources.gears_preferences
        Me.BackstageViewTabItemSettings.Name = "BackstageViewTabItemSettings"
        Me.BackstageViewTabItemSettings.Selected = False
        '
        'BackstageViewItemSeparator1
        '
        Me.BackstageViewItemSeparator1.Name = "BackstageViewItemSeparator1"
        '
        'BackstageViewButtonItemClose
        '
        Me.BackstageViewButtonItemClose.Caption = "Close"
        Me.BackstageViewButtonItemClose.Glyph = My.Resources.Resources.close
        Me.BackstageViewButtonItemClose.Name = "BackstageViewButtonItemClose"
        '
        'smpsi20220BrandOutletBased
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(790, 568)
        Me.Controls.Add(Me.bvcMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "smpsi20220BrandOutletBased"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mall Configuration - Based Class"
        Me.bvcMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents bvcMain As DevExpress.XtraBars.Ribbon.BackstageViewControl
    Protected WithEvents BackstageViewTabItemSettings As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Friend WithEvents BackstageViewItemSeparator1 As DevExpress.XtraBars.Ribbon.BackstageViewItemSeparator
    Protected WithEvents BackstageViewClientControlSettings As DevExpress.XtraBars.Ribbon.BackstageViewClientControl
    Protected WithEvents BackstageViewTabItem1 As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Protected WithEvents BackstageViewTabItem2 As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Protected WithEvents BackstageViewTabItem3 As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Protected WithEvents BackstageViewTabItem4 As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Protected WithEvents BackstageViewButtonItemClose As DevExpress.XtraBars.Ribbon.BackstageViewButtonItem
End Class
