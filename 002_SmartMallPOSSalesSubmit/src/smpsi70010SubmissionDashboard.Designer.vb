<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class smpsi70010SubmissionDashboard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(smpsi70010SubmissionDashboard))
        Me.bvcMain = New DevExpress.XtraBars.Ribbon.BackstageViewControl()
        Me.BackstageViewClientControl1 = New DevExpress.XtraBars.Ribbon.BackstageViewClientControl()
        Me.DashboardViewerMain = New DevExpress.DashboardWin.DashboardViewer(Me.components)
        Me.gcMain = New DevExpress.XtraEditors.GroupControl()
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.dtEnd = New DevExpress.XtraEditors.DateEdit()
        Me.dtStart = New DevExpress.XtraEditors.DateEdit()
        Me.BackstageViewTabItemMyDashboard = New DevExpress.XtraBars.Ribbon.BackstageViewTabItem()
        Me.BackstageViewButtonItemDesign = New DevExpress.XtraBars.Ribbon.BackstageViewButtonItem()
        Me.BackstageViewItemSeparator1 = New DevExpress.XtraBars.Ribbon.BackstageViewItemSeparator()
        Me.BackstageViewButtonItemClear = New DevExpress.XtraBars.Ribbon.BackstageViewButtonItem()
        Me.BackstageViewItemSeparator2 = New DevExpress.XtraBars.Ribbon.BackstageViewItemSeparator()
        Me.BackstageViewButtonItemClose = New DevExpress.XtraBars.Ribbon.BackstageViewButtonItem()
        Me.bvcMain.SuspendLayout()
        Me.BackstageViewClientControl1.SuspendLayout()
        CType(Me.DashboardViewerMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcMain.SuspendLayout()
        CType(Me.dtEnd.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStart.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bvcMain
        '
        Me.bvcMain.ColorScheme = DevExpress.XtraBars.Ribbon.RibbonControlColorScheme.Default
        Me.bvcMain.Controls.Add(Me.BackstageViewClientControl1)
        Me.bvcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bvcMain.Items.Add(Me.BackstageViewTabItemMyDashboard)
        Me.bvcMain.Items.Add(Me.BackstageViewButtonItemDesign)
        Me.bvcMain.Items.Add(Me.BackstageViewItemSeparator1)
        Me.bvcMain.Items.Add(Me.BackstageViewButtonItemClear)
        Me.bvcMain.Items.Add(Me.BackstageViewItemSeparator2)
        Me.bvcMain.Items.Add(Me.BackstageViewButtonItemClose)
        Me.bvcMain.Location = New System.Drawing.Point(0, 0)
        Me.bvcMain.Name = "bvcMain"
        Me.bvcMain.SelectedTab = Me.BackstageViewTabItemMyDashboard
        Me.bvcMain.SelectedTabIndex = 0
        Me.bvcMain.Size = New System.Drawing.Size(852, 590)
        Me.bvcMain.TabIndex = 0
        Me.bvcMain.Text = "BackstageViewControl1"
        '
        'BackstageViewClientControl1
        '
        Me.BackstageViewClientControl1.Controls.Add(Me.DashboardViewerMain)
        Me.BackstageViewClientControl1.Controls.Add(Me.gcMain)
        Me.BackstageViewClientControl1.Location = New System.Drawing.Point(241, 0)
        Me.BackstageViewClientControl1.Name = "BackstageViewClientControl1"
        Me.BackstageViewClientControl1.Size = New System.Drawing.Size(611, 590)
        Me.BackstageViewClientControl1.TabIndex = 0
        '
        'DashboardViewerMain
        '
        Me.DashboardViewerMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DashboardViewerMain.Location = New System.Drawing.Point(0, 140)
        Me.DashboardViewerMain.Name = "DashboardViewerMain"
        Me.DashboardViewerMain.Size = New System.Drawing.Size(611, 450)
        Me.DashboardViewerMain.TabIndex = 1
        '
        'gcMain
        '
        Me.gcMain.Controls.Add(Me.btnRefresh)
        Me.gcMain.Controls.Add(Me.LabelControl4)
        Me.gcMain.Controls.Add(Me.LabelControl3)
        Me.gcMain.Controls.Add(Me.dtEnd)
        Me.gcMain.Controls.Add(Me.dtStart)
        Me.gcMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.gcMain.Location = New System.Drawing.Point(0, 0)
        Me.gcMain.Name = "gcMain"
        Me.gcMain.Size = New System.Drawing.Size(611, 140)
        Me.gcMain.TabIndex = 0
        Me.gcMain.Text = "Dashboard Date Range"
        '
        'btnRefresh
        '
        Me.btnRefresh.Image = My.Resources.Resources.refresh
        Me.btnRefresh.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnRefresh.Location = New System.Drawing.Point(411, 39)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(109, 84)
        Me.btnRefresh.TabIndex = 12
        Me.btnRefresh.Text = "&Refresh"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Location = New System.Drawing.Point(31, 92)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(64, 19)
        Me.LabelControl4.TabIndex = 11
        Me.LabelControl4.Text = "End Date"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Location = New System.Drawing.Point(31, 44)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(70, 19)
        Me.LabelControl3.TabIndex = 10
        Me.LabelControl3.Text = "Start Date"
        '
        'dtEnd
        '
        Me.dtEnd.EditValue = Nothing
        Me.dtEnd.Location = New System.Drawing.Point(147, 89)
        Me.dtEnd.Name = "dtEnd"
        Me.dtEnd.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtEnd.Properties.Appearance.Options.UseFont = True
        Me.dtEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtEnd.Properties.VistaEditTime = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtEnd.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtEnd.Size = New System.Drawing.Size(214, 26)
        Me.dtEnd.TabIndex = 9
        '
        'dtStart
        '
        Me.dtStart.EditValue = Nothing
        Me.dtStart.Location = New System.Drawing.Point(147, 41)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtStart.Properties.Appearance.Options.UseFont = True
        Me.dtStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtStart.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtStart.Size = New System.Drawing.Size(214, 26)
        Me.dtStart.TabIndex = 8
        '
        'BackstageViewTabItemMyDashboard
        '
        Me.BackstageViewTabItemMyDashboard.Caption = "My Dashboard"
        Me.BackstageViewTabItemMyDashboard.ContentControl = Me.BackstageViewClientControl1
        Me.BackstageViewTabItemMyDashboard.Glyph = My.Resources.Resources.document_time
        Me.BackstageViewTabItemMyDashboard.Name = "BackstageViewTabItemMyDashboard"
        Me.BackstageViewTabItemMyDashboard.Selected = True
        '
        'BackstageViewButtonItemDesign
        '
        Me.BackstageViewButtonItemDesign.Caption = "Design My Dashboard"
        Me.BackstageViewButtonItemDesign.Glyph = My.Resources.Resources.document_edit
        Me.BackstageViewButtonItemDesign.Name = "BackstageViewButtonItemDesign"
        Me.BackstageViewButtonItemDesign.Visible = False
        '
        'BackstageViewItemSeparator1
        '
        Me.BackstageViewItemSeparator1.Name = "BackstageViewItemSeparator1"
        '
        'BackstageViewButtonItemClear
        '
        Me.BackstageViewButtonItemClear.Caption = "Clear Submission Log"
        Me.BackstageViewButtonItemClear.Glyph = My.Resources.Resources.history_delete
        Me.BackstageViewButtonItemClear.Name = "BackstageViewButtonItemClear"
        '
        'BackstageViewItemSeparator2
        '
        Me.BackstageViewItemSeparator2.Name = "BackstageViewItemSeparator2"
        '
        'BackstageViewButtonItemClose
        '
        Me.BackstageViewButtonItemClose.Caption = "Close"
        Me.BackstageViewButtonItemClose.Glyph = My.Resources.Resources.close
        Me.BackstageViewButtonItemClose.Name = "BackstageViewButtonItemClose"
        '
        'smpsi70010SubmissionDashboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(852, 590)
        Me.Controls.Add(Me.bvcMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "smpsi70010SubmissionDashboard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Submission Dashboard"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.bvcMain.ResumeLayout(False)
        Me.BackstageViewClientControl1.ResumeLayout(False)
        CType(Me.DashboardViewerMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcMain.ResumeLayout(False)
        Me.gcMain.PerformLayout()
        CType(Me.dtEnd.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStart.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bvcMain As DevExpress.XtraBars.Ribbon.BackstageViewControl
    Friend WithEvents BackstageViewClientControl1 As DevExpress.XtraBars.Ribbon.BackstageViewClientControl
    Friend WithEvents BackstageViewTabItemMyDashboard As DevExpress.XtraBars.Ribbon.BackstageViewTabItem
    Friend WithEvents BackstageViewButtonItemDesign As DevExpress.XtraBars.Ribbon.BackstageViewButtonItem
    Friend WithEvents BackstageViewItemSeparator1 As DevExpress.XtraBars.Ribbon.BackstageViewItemSeparator
    Friend WithEvents BackstageViewButtonItemClose As DevExpress.XtraBars.Ribbon.BackstageViewButtonItem
    Friend WithEvents DashboardViewerMain As DevExpress.DashboardWin.DashboardViewer
    Friend WithEvents gcMain As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtStart As DevExpress.XtraEditors.DateEdit
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BackstageViewButtonItemClear As DevExpress.XtraBars.Ribbon.BackstageViewButtonItem
    Friend WithEvents BackstageViewItemSeparator2 As DevExpress.XtraBars.Ribbon.BackstageViewItemSeparator
End Class
