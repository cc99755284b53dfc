Public Class smpsi20100MallGurneyPlaza

    ''' <summary>
    ''' Must run after InitializeComponent, which creates the format control and sets its MallName
    ''' to Nothing.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        UcMallGHLFormat1.MallName = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.GurneyPlaza)

    End Sub

    Private Sub btnOpenAPIDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenAPIDocument.Click
        NavigateMallAPI("GurneyPlazaAPI")
    End Sub
End Class
