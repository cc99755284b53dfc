<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class smpsi00001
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
        Me.components = New System.ComponentModel.Container()
        Dim TileItemElement2 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement8 As DevExpress.XtraEditors.TileItemElement
        Dim TileItemElement3 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement4 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement11 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement12 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement9 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement10 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement1 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        Dim TileItemElement7 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
        TileItemElement8 = New DevExpress.XtraEditors.TileItemElement()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(smpsi00001))
        Me.tileCtrlMain = New DevExpress.XtraEditors.TileControl()
        Me.TileGroup2 = New DevExpress.XtraEditors.TileGroup()
        Me.TileItemSalesSubmission = New DevExpress.XtraEditors.TileItem()
        Me.TileItemSettings = New DevExpress.XtraEditors.TileItem()
        Me.TileGroup3 = New DevExpress.XtraEditors.TileGroup()
        Me.TileItemSubmissionDashboard = New DevExpress.XtraEditors.TileItem()
        Me.TileItemLicense = New DevExpress.XtraEditors.TileItem()
        Me.TileItemAbout = New DevExpress.XtraEditors.TileItem()
        Me.TileGroup4 = New DevExpress.XtraEditors.TileGroup()
        Me.TileItemClose = New DevExpress.XtraEditors.TileItem()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.SuspendLayout()
        '
        'tileCtrlMain
        '
        Me.tileCtrlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tileCtrlMain.Groups.Add(Me.TileGroup2)
        Me.tileCtrlMain.Groups.Add(Me.TileGroup3)
        Me.tileCtrlMain.Groups.Add(Me.TileGroup4)
        Me.tileCtrlMain.Location = New System.Drawing.Point(0, 0)
        Me.tileCtrlMain.MaxId = 6
        Me.tileCtrlMain.Name = "tileCtrlMain"
        Me.tileCtrlMain.ShowText = True
        Me.tileCtrlMain.Size = New System.Drawing.Size(800, 600)
        Me.tileCtrlMain.TabIndex = 0
        Me.tileCtrlMain.Text = "i-Mall"
        '
        'TileGroup2
        '
        Me.TileGroup2.Items.Add(Me.TileItemSalesSubmission)
        Me.TileGroup2.Items.Add(Me.TileItemSettings)
        Me.TileGroup2.Name = "TileGroup2"
        Me.TileGroup2.Text = Nothing
        '
        'TileItemSalesSubmission
        '
        TileItemElement2.Appearance.Normal.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TileItemElement2.Appearance.Normal.Options.UseFont = True
        TileItemElement2.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleLeft
        TileItemElement2.Text = "Sales Submission"
        TileItemElement2.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopCenter
        TileItemElement3.Text = "Enter to submit your POS sales to mall."
        TileItemElement3.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        Me.TileItemSalesSubmission.Elements.Add(TileItemElement2)
        Me.TileItemSalesSubmission.Elements.Add(TileItemElement3)
        Me.TileItemSalesSubmission.Id = 0
        Me.TileItemSalesSubmission.IsLarge = True
        Me.TileItemSalesSubmission.Name = "TileItemSalesSubmission"
        '
        'TileItemSettings
        '
        Me.TileItemSettings.AppearanceItem.Normal.BackColor = System.Drawing.Color.Navy
        Me.TileItemSettings.AppearanceItem.Normal.Options.UseBackColor = True
        TileItemElement4.Appearance.Normal.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TileItemElement4.Appearance.Normal.Options.UseFont = True
        TileItemElement4.Image = My.Resources.Resources.gear_new
        TileItemElement4.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopLeft
        TileItemElement4.Text = "Settings"
        TileItemElement4.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopCenter
        TileItemElement11.Text = "Configure which mall you wish to integrate with POS system."
        TileItemElement11.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomCenter
        Me.TileItemSettings.Elements.Add(TileItemElement4)
        Me.TileItemSettings.Elements.Add(TileItemElement11)
        Me.TileItemSettings.Id = 1
        Me.TileItemSettings.IsLarge = True
        Me.TileItemSettings.Name = "TileItemSettings"
        '
        'TileGroup3
        '
        Me.TileGroup3.Items.Add(Me.TileItemSubmissionDashboard)
        Me.TileGroup3.Items.Add(Me.TileItemLicense)
        Me.TileGroup3.Items.Add(Me.TileItemAbout)
        Me.TileGroup3.Name = "TileGroup3"
        Me.TileGroup3.Text = Nothing
        '
        'TileItemSubmissionDashboard
        '
        Me.TileItemSubmissionDashboard.AppearanceItem.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TileItemSubmissionDashboard.AppearanceItem.Normal.Options.UseBackColor = True
        TileItemElement12.Appearance.Normal.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TileItemElement12.Appearance.Normal.Options.UseFont = True
        TileItemElement12.Text = "Submission Dashboard"
        TileItemElement12.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopCenter
        TileItemElement9.Text = "Check your sales submission history records to the mall."
        TileItemElement9.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomCenter
        Me.TileItemSubmissionDashboard.Elements.Add(TileItemElement12)
        Me.TileItemSubmissionDashboard.Elements.Add(TileItemElement9)
        Me.TileItemSubmissionDashboard.Id = 2
        Me.TileItemSubmissionDashboard.IsLarge = True
        Me.TileItemSubmissionDashboard.Name = "TileItemSubmissionDashboard"
        '
        'TileItemLicense
        '
        Me.TileItemLicense.AppearanceItem.Normal.BackColor = System.Drawing.Color.Maroon
        Me.TileItemLicense.AppearanceItem.Normal.Options.UseBackColor = True
        TileItemElement10.Appearance.Normal.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TileItemElement10.Appearance.Normal.Options.UseFont = True
        TileItemElement10.Image = My.Resources.Resources.certificate24
        TileItemElement10.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomRight
        TileItemElement10.Text = "License"
        TileItemElement10.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopCenter
        TileItemElement1.Text = "Enter to activate software license."
        TileItemElement1.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        Me.TileItemLicense.Elements.Add(TileItemElement10)
        Me.TileItemLicense.Elements.Add(TileItemElement1)
        Me.TileItemLicense.Id = 4
        Me.TileItemLicense.Name = "TileItemLicense"
        '
        'TileItemAbout
        '
        Me.TileItemAbout.AppearanceItem.Normal.BackColor = System.Drawing.Color.Purple
        Me.TileItemAbout.AppearanceItem.Normal.Options.UseBackColor = True
        TileItemElement7.Appearance.Normal.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TileItemElement7.Appearance.Normal.Options.UseFont = True
        TileItemElement7.Image = My.Resources.Resources.about
        TileItemElement7.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.MiddleCenter
        TileItemElement7.Text = "About Us"
        TileItemElement7.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomRight
        Me.TileItemAbout.Elements.Add(TileItemElement7)
        Me.TileItemAbout.Id = 3
        Me.TileItemAbout.Name = "TileItemAbout"
        '
        'TileGroup4
        '
        Me.TileGroup4.Items.Add(Me.TileItemClose)
        Me.TileGroup4.Name = "TileGroup4"
        Me.TileGroup4.Text = Nothing
        '
        'TileItemClose
        '
        Me.TileItemClose.AppearanceItem.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TileItemClose.AppearanceItem.Normal.Options.UseBackColor = True
        TileItemElement8.Appearance.Normal.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TileItemElement8.Appearance.Normal.Options.UseFont = True
        TileItemElement8.Image = My.Resources.Resources.close
        TileItemElement8.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.TopCenter
        TileItemElement8.Text = "Close"
        TileItemElement8.TextAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomRight
        Me.TileItemClose.Elements.Add(TileItemElement8)
        Me.TileItemClose.Id = 5
        Me.TileItemClose.Name = "TileItemClose"
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Metropolis"
        '
        'smpsi00001
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.tileCtrlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "smpsi00001"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "smpsi00001"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tileCtrlMain As DevExpress.XtraEditors.TileControl
    Friend WithEvents TileGroup2 As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileItemSalesSubmission As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemSettings As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileGroup3 As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileItemSubmissionDashboard As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemAbout As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemLicense As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileGroup4 As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileItemClose As DevExpress.XtraEditors.TileItem
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
End Class
