<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class smpsi20010Settings
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents wzcMain As DevExpress.XtraWizard.WizardControl
    Friend WithEvents WelcomeWizardPage1 As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents CompletionWizardPage1 As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents wp01GeneralSettings As DevExpress.XtraWizard.WizardPage
    Friend WithEvents tileCtrlAppearance As DevExpress.XtraEditors.TileControl
    Friend WithEvents TileGroup2Style As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileGroup3Office As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileGroup4FestivalEnv As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileGroup5Colorful As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileGroup6Misc As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileItem1 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem2 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem3 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem6 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem7 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem9 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem10 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem11 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem12 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem13 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem14 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem15 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem16 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem17 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem18 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem19 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem20 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem21 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem22 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem23 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem24 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem25 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem26 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem27 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem28 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem29 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem30 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem31 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem32 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem33 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem34 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem35 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem36 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem37 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem38 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem39 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem40 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem41 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem42 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem43 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem44 As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItem45 As DevExpress.XtraEditors.TileItem
    Friend WithEvents lblStep01ProgramAppearance As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents wp02ChoosePOSProduct As DevExpress.XtraWizard.WizardPage
    Friend WithEvents tileCtrlPOSProduct As DevExpress.XtraEditors.TileControl
    Friend WithEvents TileGroupSmartPOS As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileGroupTNP As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileGroupTouchSeries As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileGroupOneSeries As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileItemSmartPOS As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemTNP As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemTouchPOS As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemTouchFNB As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemOneEz As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemOneFNB As DevExpress.XtraEditors.TileItem
    Friend WithEvents lblStep02POSProduct As DevExpress.XtraEditors.LabelControl
    Friend WithEvents wp03ChooseMallToIntegrate As DevExpress.XtraWizard.WizardPage
    Friend WithEvents tileCtrlMallSelection As DevExpress.XtraEditors.TileControl
    Friend WithEvents TileGroupMallGroup As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileItemMallPellaNo As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemMallEmpireShoppingGallery As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemMallTheMines As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemMallSungaiWang As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemMallQueensBay As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemMallParadigm As DevExpress.XtraEditors.TileItem
    Friend WithEvents lblStep03SelectMall As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TileItemGurneyPlaza As DevExpress.XtraEditors.TileItem
    Friend WithEvents lblStep03Question As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblStep02Question As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblStep01Question As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TileItemMallKLIA As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemJPO As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemNEX As DevExpress.XtraEditors.TileItem
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblStep04SelectSubmissionDay As DevExpress.XtraEditors.LabelControl
    Friend WithEvents wp04DefaultSubmissionDay As DevExpress.XtraWizard.WizardPage
    Friend WithEvents cboSubmissionDate As System.Windows.Forms.ComboBox
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TileItemWestCoastPlaza As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemNUSentral As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemBangsarVillage As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemAtriaShoppingGallery As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemEastCoastMall As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemQuillCityMall As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemtheStarling As DevExpress.XtraEditors.TileItem
    Friend WithEvents wp05BrandOutletSalesIntegration As DevExpress.XtraWizard.WizardPage
    Friend WithEvents tileCtrlBrandSelection As DevExpress.XtraEditors.TileControl
    Friend WithEvents TileGroup3 As DevExpress.XtraEditors.TileGroup
    Friend WithEvents TileItemBrandValmebex As DevExpress.XtraEditors.TileItem
    Friend WithEvents chkEnableBrandOutletSalesIntegration As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblStep05BrandOutletIntegration As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TileItemRENNOTIXCityMall As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemBedokMall As DevExpress.XtraEditors.TileItem
    Friend WithEvents TileItemDesignVillage As DevExpress.XtraEditors.TileItem
End Class
