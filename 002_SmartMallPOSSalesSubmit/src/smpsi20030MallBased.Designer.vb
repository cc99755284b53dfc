<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class smpsi20030MallBased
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(smpsi20030MallBased))
        Me.BackstageViewTabItem1 = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.BackstageViewTabItem2 = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.BackstageViewTabItem3 = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.BackstageViewTabItem4 = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.bvcMain = New DevExpress.XtraBars.Ribbon.BackstageViewControl()
        Me.BackstageViewClientControlAboutMall = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.BackstageViewClientControlTheAPI = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.btnOpenAPIDocument = New DevExpress.XtraEditors.SimpleButton()
        Me.BackstageViewClientControlSettings = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.BackstageViewTabItemAboutMall = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.BackstageViewTabItemAPI = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.BackstageViewTabItemSettings = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.BackstageViewItemSeparator1 = New DevExpress.XtraBars.Ribbon.BackstageViewItemSeparator()
        Me.BackstageViewButtonItemClose = New DevExpress.XtraBars.Ribbon.BackstageViewButtonItem()
        Me.bvcMain.SuspendLayout()
        Me.BackstageViewClientControlTheAPI.SuspendLayout()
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
        Me.bvcMain.ColorScheme = DevExpress.XtraBars.Ribbon.RibbonControlColorScheme.Default
        Me.bvcMain.Controls.Add(Me.BackstageViewClientControlTheAPI)
        Me.bvcMain.Controls.Add(Me.BackstageViewClientControlAboutMall)
        Me.bvcMain.Controls.Add(Me.BackstageViewClientControlSettings)
        Me.bvcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bvcMain.Items.Add(Me.BackstageViewTabItemAboutMall)
        Me.bvcMain.Items.Add(Me.BackstageViewTabItemAPI)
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
        'BackstageViewClientControlAboutMall
        '
        Me.BackstageViewClientControlAboutMall.Location = New System.Drawing.Point(162, 0)
        Me.BackstageViewClientControlAboutMall.Name = "BackstageViewClientControlAboutMall"
        Me.BackstageViewClientControlAboutMall.Size = New System.Drawing.Size(628, 568)
        Me.BackstageViewClientControlAboutMall.TabIndex = 0
        '
        'BackstageViewClientControlTheAPI
        '
        Me.BackstageViewClientControlTheAPI.Controls.Add(Me.btnOpenAPIDocument)
        Me.BackstageViewClientControlTheAPI.Location = New System.Drawing.Point(162, 0)
        Me.BackstageViewClientControlTheAPI.Name = "BackstageViewClientControlTheAPI"
        Me.BackstageViewClientControlTheAPI.Size = New System.Drawing.Size(628, 568)
        Me.BackstageViewClientControlTheAPI.TabIndex = 1
        '
        'btnOpenAPIDocument
        '
        Me.btnOpenAPIDocument.Location = New System.Drawing.Point(115, 33)
        Me.btnOpenAPIDocument.Name = "btnOpenAPIDocument"
        Me.btnOpenAPIDocument.Size = New System.Drawing.Size(338, 51)
        Me.btnOpenAPIDocument.TabIndex = 0
        Me.btnOpenAPIDocument.Text = "Open Mall Integration API Document"
        '
        'BackstageViewClientControlSettings
        '
        Me.BackstageViewClientControlSettings.Location = New System.Drawing.Point(162, 0)
        Me.BackstageViewClientControlSettings.Name = "BackstageViewClientControlSettings"
        Me.BackstageViewClientControlSettings.Size = New System.Drawing.Size(628, 568)
        Me.BackstageViewClientControlSettings.TabIndex = 2
        '
        'BackstageViewTabItemAboutMall
        '
        Me.BackstageViewTabItemAboutMall.Caption = "About Mall"
        Me.BackstageViewTabItemAboutMall.ContentControl = Me.BackstageViewClientControlAboutMall
        Me.BackstageViewTabItemAboutMall.Glyph = My.Resources.Resources.office_building
        Me.BackstageViewTabItemAboutMall.Name = "BackstageViewTabItemAboutMall"
        Me.BackstageViewTabItemAboutMall.Selected = False
        '
        'BackstageViewTabItemAPI
        '
        Me.BackstageViewTabItemAPI.Caption = "The API"
        Me.BackstageViewTabItemAPI.ContentControl = Me.BackstageViewClientControlTheAPI
        Me.BackstageViewTabItemAPI.Glyph = My.Resources.Resources.notebook_preferences
        Me.BackstageViewTabItemAPI.Name = "BackstageViewTabItemAPI"
        Me.BackstageViewTabItemAPI.Selected = False
        Me.BackstageViewTabItemAPI.Visible = False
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
        'smpsi20030MallBased
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(790, 568)
        Me.Controls.Add(Me.bvcMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "smpsi20030MallBased"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mall Configuration - Based Class"
        Me.bvcMain.ResumeLayout(False)
        Me.BackstageViewClientControlTheAPI.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents bvcMain As DevExpress.XtraBars.Ribbon.BackstageViewControl
    Protected WithEvents BackstageViewTabItemAboutMall As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Protected WithEvents BackstageViewTabItemAPI As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Protected WithEvents BackstageViewTabItemSettings As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Friend WithEvents BackstageViewItemSeparator1 As DevExpress.XtraBars.Ribbon.BackstageViewItemSeparator
    Protected WithEvents btnOpenAPIDocument As DevExpress.XtraEditors.SimpleButton
    Protected WithEvents BackstageViewClientControlAboutMall As DevExpress.XtraBars.Ribbon.BackstageViewClientControl
    Protected WithEvents BackstageViewClientControlSettings As DevExpress.XtraBars.Ribbon.BackstageViewClientControl
    Protected WithEvents BackstageViewTabItem1 As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Protected WithEvents BackstageViewTabItem2 As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Protected WithEvents BackstageViewTabItem3 As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Protected WithEvents BackstageViewTabItem4 As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Protected WithEvents BackstageViewClientControlTheAPI As DevExpress.XtraBars.Ribbon.BackstageViewClientControl
    Protected WithEvents BackstageViewButtonItemClose As DevExpress.XtraBars.Ribbon.BackstageViewButtonItem
End Class
