Public Class smpsi20170MallBangsarVillage

    ''' <summary>
    ''' Assigned after InitializeComponent, since the designer code creates the format control and
    ''' sets MallName to Nothing.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        UcMallBangsarVillageFormat1.MallName = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.BangsarVillage)

    End Sub

    Private Sub btnOpenAPIDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenAPIDocument.Click
        NavigateMallAPI("BangsarVillageAPI")
    End Sub
End Class
