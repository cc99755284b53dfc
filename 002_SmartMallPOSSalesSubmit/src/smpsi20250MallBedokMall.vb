Public Class smpsi20250MallBedokMall

    ''' <summary>
    ''' MallName must be set after InitializeComponent, which resets it to Nothing.
    ''' </summary>
    Sub New()


        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        UcMallBedokMallFormat1.MallName = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.BedokMall)

    End Sub

    Private Sub btnOpenAPIDocument_Click(sender As Object, e As EventArgs) Handles btnOpenAPIDocument.Click

        NavigateMallAPI("BedokMallAPI")
    End Sub
End Class
