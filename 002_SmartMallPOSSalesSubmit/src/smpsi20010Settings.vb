' A wizard-style settings form that lets the user pick a program skin, a POS product, a mall, a
' default submission day and a brand outlet. Each choice is written straight to
' SmartClientEmbeddedDB.Instance and saved with WriteProperty, with no separate save step. Most
' handlers then call UpdateWizardPageTitle so the page captions and summary labels show the stored
' values. Choosing a POS product, a mall or the brand tile also opens a modal dialog for that
' choice. The tile captions are the values that get stored and compared, so renaming a tile
' changes both what is saved and which dialog opens.
Partial Public Class smpsi20010Settings
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Applies the skin through the shared DefaultLookAndFeel1 on smpsi00001, so the change reaches
    ''' every form using that look-and-feel. The argument is a tile caption, so it must spell a skin
    ''' name exactly as the skin library knows it.
    ''' </summary>
    Private Sub AssignAppearance(ByVal strAppearance As String)
        smpsi00001.DefaultLookAndFeel1.LookAndFeel.SetSkinStyle(strAppearance)
    End Sub

    ''' <summary>
    ''' Rebuilds the wizard page captions and the step summary labels from the stored settings. It
    ''' only reads settings and never changes them, so it is safe to call again after any change.
    ''' </summary>
    Private Sub UpdateWizardPageTitle()
        wp01GeneralSettings.Text = String.Format("1. Choose your program appearance. ({0} was selected)", SmartClientEmbeddedDB.Instance.ProgramAppearanceSkinName)
        wp02ChoosePOSProduct.Text = String.Format("2. Which product you currently using for POS? ({0} was selected)", SmartClientEmbeddedDB.Instance.POSProduct)
        wp03ChooseMallToIntegrate.Text = String.Format("3. Which mall would you like to integrate with your POS? ({0} was selected)", SmartClientEmbeddedDB.Instance.MallNameToIntegrate)

        ' VB string comparison treats Nothing like an empty string, so a brand name that is empty
        ' or Nothing both show the "Please select" prompt.
        If SmartClientEmbeddedDB.Instance.BrandOutletNameToIntegrate <> "" Then
            wp05BrandOutletSalesIntegration.Text = String.Format("5. Brand Outlet Sales Integration {0}", "(" + SmartClientEmbeddedDB.Instance.BrandOutletNameToIntegrate + " was selected)")
        Else
            wp05BrandOutletSalesIntegration.Text = String.Format("5. Brand Outlet Sales Integration {0}", "(Please select your Brand Outlet.)")
        End If

        lblStep01ProgramAppearance.Text = String.Format("{0} was selected.", SmartClientEmbeddedDB.Instance.ProgramAppearanceSkinName)
        lblStep02POSProduct.Text = String.Format("{0} was selected.", SmartClientEmbeddedDB.Instance.POSProduct)
        lblStep03SelectMall.Text = String.Format("{0} was selected.", SmartClientEmbeddedDB.Instance.MallNameToIntegrate)
        lblStep04SelectSubmissionDay.Text = String.Format("{0} was selected.", SmartClientEmbeddedDB.Instance.DefaultSubmissionDay)

        ' The step-5 label follows the enable flag, not the brand name. Equals is case-sensitive,
        ' so only an exact "Y" counts. For example, flag "Y" with brand "X" shows "Enabled (X was
        ' selected)", and flag "N" shows "Disabled" even when a brand is stored.
        If SmartClientEmbeddedDB.Instance.EnableBrandOutletSalesIntegration.Equals("Y") Then
            lblStep05BrandOutletIntegration.Text = String.Format("Enabled ({0} was selected)", SmartClientEmbeddedDB.Instance.BrandOutletNameToIntegrate)
        Else
            lblStep05BrandOutletIntegration.Text = "Disabled"
        End If

    End Sub

    ''' <summary>
    ''' Fills the form from the stored settings before the user can interact with it.
    ''' </summary>
    Private Sub smpsi20010Settings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UpdateWizardPageTitle()
        cboSubmissionDate.Text = SmartClientEmbeddedDB.Instance.DefaultSubmissionDay
        ' The theStarling tile is hidden on every load, so it can't be picked here. Its handler
        ' branch and dialog stay in place, and a value stored earlier is still shown in the
        ' titles.
        TileItemtheStarling.Visible = False

        ' If the flag is "Y", setting Checked raises CheckedChanged, which writes "Y" back and
        ' saves. For any other value the box stays unchecked, no event fires and the stored flag
        ' is left as it was.
        chkEnableBrandOutletSalesIntegration.Checked = SmartClientEmbeddedDB.Instance.EnableBrandOutletSalesIntegration.Equals("Y")
        ' The enabled state is set here directly because CheckedChanged doesn't fire when the box
        ' was already in the matching state.
        tileCtrlBrandSelection.Enabled = chkEnableBrandOutletSalesIntegration.Checked
    End Sub

    ''' <summary>
    ''' A single handler serves every skin tile, and each tile's caption is the skin name. The order
    ''' is: apply the skin, store the name, save, then refresh the captions so they show the new
    ''' name.
    ''' </summary>
    Private Sub TileItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItem2.ItemClick, TileItem3.ItemClick, TileItem14.ItemClick, TileItem18.ItemClick, TileItem22.ItemClick, TileItem23.ItemClick, TileItem24.ItemClick, TileItem25.ItemClick, TileItem26.ItemClick, TileItem27.ItemClick, TileItem28.ItemClick, TileItem29.ItemClick, TileItem30.ItemClick, TileItem31.ItemClick, TileItem32.ItemClick, TileItem33.ItemClick, TileItem34.ItemClick, TileItem35.ItemClick, TileItem36.ItemClick, TileItem37.ItemClick, TileItem38.ItemClick, TileItem39.ItemClick, TileItem40.ItemClick, TileItem41.ItemClick, TileItem42.ItemClick, TileItem43.ItemClick, TileItem44.ItemClick, TileItem45.ItemClick, TileItem17.ItemClick, TileItem16.ItemClick, TileItem21.ItemClick, TileItem20.ItemClick, TileItem19.ItemClick, TileItem15.ItemClick, TileItem13.ItemClick, TileItem12.ItemClick, TileItem11.ItemClick, TileItem10.ItemClick, TileItem9.ItemClick, TileItem7.ItemClick, TileItem6.ItemClick, TileItem1.ItemClick
        AssignAppearance(e.Item.Text)
        SmartClientEmbeddedDB.Instance.ProgramAppearanceSkinName = e.Item.Text
        SmartClientEmbeddedDB.Instance.WriteProperty()
        UpdateWizardPageTitle()
    End Sub

    ''' <summary>
    ''' The tile caption becomes the stored POS product. It is saved before the connection dialog
    ''' opens, so the product stays saved even if the dialog is cancelled.
    ''' </summary>
    Private Sub TileItemSmartPOS_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItemSmartPOS.ItemClick, TileItemTNP.ItemClick, TileItemTouchPOS.ItemClick, TileItemOneEz.ItemClick, TileItemOneFNB.ItemClick, TileItemTouchFNB.ItemClick
        SmartClientEmbeddedDB.Instance.POSProduct = e.Item.Text
        SmartClientEmbeddedDB.Instance.WriteProperty()
        ' The dialog receives the product name with each "&" doubled, so a caption such as "A&B"
        ' arrives as "A&&B". If the dialog shows it as control text, WinForms draws a literal
        ' ampersand instead of a mnemonic underline. The stored value keeps the single "&".
        Using LoadTempDlg As New smpsi20020POSConnectionDlg(SmartClientEmbeddedDB.Instance.POSProduct.Replace("&", "&&"))
            Dim dlgRes As DialogResult = LoadTempDlg.ShowDialog()
            ' ShowDialog blocks, so this refresh runs only after the connection dialog has closed,
            ' whatever its result.
            UpdateWizardPageTitle()
        End Using
    End Sub 'End TileItemSmartPOS_ItemClick

    ''' <summary>
    ''' The tile caption is stored as the mall name and saved. It is then compared in turn with each
    ''' name from GetSystemMallName, and the first match opens that mall's dialog. A caption that
    ''' matches none of them is still saved, but no dialog opens. Each tile caption must match
    ''' GetSystemMallName exactly, so a spelling difference between a tile name and its enum member
    ''' only matters if the captions differ too.
    ''' </summary>
    Private Sub TileItemMallPellaNo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItemMallPellaNo.ItemClick, TileItemMallEmpireShoppingGallery.ItemClick, TileItemMallTheMines.ItemClick, TileItemMallSungaiWang.ItemClick, TileItemMallQueensBay.ItemClick, TileItemMallParadigm.ItemClick, TileItemGurneyPlaza.ItemClick, TileItemMallKLIA.ItemClick, TileItemJPO.ItemClick, TileItemNEX.ItemClick, TileItemWestCoastPlaza.ItemClick, TileItemNUSentral.ItemClick, TileItemBangsarVillage.ItemClick, TileItemAtriaShoppingGallery.ItemClick, TileItemEastCoastMall.ItemClick, TileItemQuillCityMall.ItemClick, TileItemtheStarling.ItemClick, TileItemRENNOTIXCityMall.ItemClick, TileItemBedokMall.ItemClick, TileItemDesignVillage.ItemClick
        SmartClientEmbeddedDB.Instance.MallNameToIntegrate = e.Item.Text
        SmartClientEmbeddedDB.Instance.WriteProperty()
        ' Unlike the POS handler, the captions here are refreshed before the mall dialog opens, so
        ' the new mall name already shows behind the modal dialog.
        UpdateWizardPageTitle()
        If SmartClientEmbeddedDB.Instance.MallNameToIntegrate = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.PellaNo) Then
            Using LoadTempDlg As New smpsi20040MallPellaNo
                LoadTempDlg.ShowDialog()
            End Using
        ElseIf SmartClientEmbeddedDB.Instance.MallNameToIntegrate = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.EmpireShoppingGallery) Then
            Using LoadTempDlg As New smpsi20050MallEmpireGallery
                LoadTempDlg.ShowDialog()
            End Using
        ElseIf SmartClientEmbeddedDB.Instance.MallNameToIntegrate = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.TheMines) Then
            Using LoadTempDlg As New smpsi20060MallTheMines
                LoadTempDlg.ShowDialog()
            End Using
        ElseIf SmartClientEmbeddedDB.Instance.MallNameToIntegrate = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.SungeiWangPlaza) Then
            Using LoadTempDlg As New smpsi20070MallSungeiWangPlaza
                LoadTempDlg.ShowDialog()
            End Using
        ElseIf SmartClientEmbeddedDB.Instance.MallNameToIntegrate = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.ParadigmMall) Then
            Using LoadTempDlg As New smpsi20080MallParadigm
                LoadTempDlg.ShowDialog()
            End Using
        ElseIf SmartClientEmbeddedDB.Instance.MallNameToIntegrate = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.QueensBayMall) Then
            Using LoadTempDlg As New smpsi20090MallQueensBay
                LoadTempDlg.ShowDialog()
            End Using
        ElseIf SmartClientEmbeddedDB.Instance.MallNameToIntegrate = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.GurneyPlaza) Then
            Using LoadTempDlg As New smpsi20100MallGurneyPlaza
                LoadTempDlg.ShowDialog()
            End Using
        ElseIf SmartClientEmbeddedDB.Instance.MallNameToIntegrate = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.KLIA2) Then
            Using LoadTempDlg As New smpsi20110MallKLIA
                LoadTempDlg.ShowDialog()
            End Using
        ElseIf SmartClientEmbeddedDB.Instance.MallNameToIntegrate = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.JohorPremiumOutlets) Then
            Using LoadTempDlg As New smpsi20130MallJohorPremiumOutlets
                LoadTempDlg.ShowDialog()
            End Using
        ElseIf SmartClientEmbeddedDB.Instance.MallNameToIntegrate = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.NEX) Then
            Using LoadTempDlg As New smpsi20140MallNEX
                LoadTempDlg.ShowDialog()
            End Using
        ElseIf SmartClientEmbeddedDB.Instance.MallNameToIntegrate = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.NUSentral) Then
            Using LoadTempDlg As New smpsi20160MallNUSentral
                LoadTempDlg.ShowDialog()
            End Using
        ElseIf SmartClientEmbeddedDB.Instance.MallNameToIntegrate = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.WestCoastPlaza) Then
            Using LoadTempDlg As New smpsi20150MallWestCoastPlaza
                LoadTempDlg.ShowDialog()
            End Using
        ElseIf SmartClientEmbeddedDB.Instance.MallNameToIntegrate = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.BangsarVillage) Then
            Using LoadTempDlg As New smpsi20170MallBangsarVillage
                LoadTempDlg.ShowDialog()
            End Using
        ElseIf SmartClientEmbeddedDB.Instance.MallNameToIntegrate = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.AtriaShoppingGallery) Then
            Using LoadTempDlg As New smpsi20180MallAtriaShoppingGallery
                LoadTempDlg.ShowDialog()
            End Using
        ElseIf SmartClientEmbeddedDB.Instance.MallNameToIntegrate = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.EastCoastMall) Then
            Using LoadTempDlg As New smpsi20190MallEastCoastMall
                LoadTempDlg.ShowDialog()
            End Using
        ElseIf SmartClientEmbeddedDB.Instance.MallNameToIntegrate = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.QuillCityMall) Then
            Using LoadTempDlg As New smpsi20200MallQuillCityMall
                LoadTempDlg.ShowDialog()
            End Using
        ElseIf SmartClientEmbeddedDB.Instance.MallNameToIntegrate = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.theStarling) Then
            Using LoadTempDlg As New smpsi20210MalltheStarling
                LoadTempDlg.ShowDialog()
            End Using
        ElseIf SmartClientEmbeddedDB.Instance.MallNameToIntegrate = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.RENNOTIXCityMall) Then
            Using LoadTempDlg As New smpsi20240MallRENNOTIXCityMall
                LoadTempDlg.ShowDialog()
            End Using
        ElseIf SmartClientEmbeddedDB.Instance.MallNameToIntegrate = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.BedokMall) Then
            Using LoadTempDlg As New smpsi20250MallBedokMall
                LoadTempDlg.ShowDialog()
            End Using
        ElseIf SmartClientEmbeddedDB.Instance.MallNameToIntegrate = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.DesignVillage) Then
            Using LoadTempDlg As New smpsi20260MallDesignVillage
                LoadTempDlg.ShowDialog()
            End Using
        End If

    End Sub

    ''' <summary>
    ''' Stores and saves the combo text each time the selection changes, with no check on its value.
    ''' This handler doesn't refresh the step-4 label; it shows the new day on the next
    ''' UpdateWizardPageTitle call.
    ''' </summary>
    Private Sub cboSubmissionDate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubmissionDate.SelectedIndexChanged
        SmartClientEmbeddedDB.Instance.DefaultSubmissionDay = cboSubmissionDate.Text
        SmartClientEmbeddedDB.Instance.WriteProperty()
    End Sub

    Private Sub chkEnableBrandOutletSalesIntegration_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableBrandOutletSalesIntegration.CheckedChanged
        ' Only CheckState.Checked counts as enabled. An indeterminate state is stored as "N", the
        ' same as unchecked.
        If chkEnableBrandOutletSalesIntegration.CheckState = CheckState.Checked Then
            tileCtrlBrandSelection.Enabled = True
            SmartClientEmbeddedDB.Instance.EnableBrandOutletSalesIntegration = "Y"
        Else
            ' Turning integration off disables the brand tiles but keeps
            ' BrandOutletNameToIntegrate. The step-5 page title can therefore still name the old
            ' brand while the step-5 label says "Disabled" after the next refresh.
            tileCtrlBrandSelection.Enabled = False
            SmartClientEmbeddedDB.Instance.EnableBrandOutletSalesIntegration = "N"
        End If
        ' The flag is saved on every change, including the one raised by the form's Load handler.
        SmartClientEmbeddedDB.Instance.WriteProperty()
    End Sub


    ''' <summary>
    ''' Only the Valmebex tile is wired to this handler. The brand tiles can only be clicked while
    ''' the brand tile control is enabled, which follows the integration checkbox.
    ''' </summary>
    Private Sub TileItemBrandValmebex_ItemClick(sender As System.Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItemBrandValmebex.ItemClick
        SmartClientEmbeddedDB.Instance.BrandOutletNameToIntegrate = e.Item.Text
        ' The brand name is saved before the comparison below, so a brand without a dialog is
        ' still kept as the selection.
        SmartClientEmbeddedDB.Instance.WriteProperty()
        UpdateWizardPageTitle()

        ' Only Valmebex has a connection dialog. Any other brand caption is saved without one.
        If SmartClientEmbeddedDB.Instance.BrandOutletNameToIntegrate = SmartUserSystemSetting.GetSystemBrandOutletName(SmartUserSystemSetting.SystemBrandOutletName.Valmebex) Then
            Using LoadTempDlg As New smpsi20230BrandOutletValmebex
                LoadTempDlg.ShowDialog()
            End Using
        End If
    End Sub
End Class
