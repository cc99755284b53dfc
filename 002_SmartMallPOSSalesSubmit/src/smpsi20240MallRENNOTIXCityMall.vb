''' <summary>
''' The Settings page and window are 700 pixels high, while the About Mall and API pages stay 568.
''' </summary>
Public Class smpsi20240MallRENNOTIXCityMall
    ''' <summary>
    ''' Set Mall Name on ucMallRENNOTIXCityMallFormat
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        UcMallRENNOTIXCityMallFormat1.MallName = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.RENNOTIXCityMall)
    End Sub

    ''' <summary>
    ''' Open the Mall API document
    ''' </summary>
    Private Sub btnOpenAPIDocument_Click(sender As Object, e As EventArgs) Handles btnOpenAPIDocument.Click
        NavigateMallAPI("RENNOTIXCityMallAPI")
    End Sub
End Class
