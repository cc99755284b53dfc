Public Class smpsi20180MallAtriaShoppingGallery

    ''' <summary>
    ''' InitializeComponent must come first: it creates the format control and leaves its MallName
    ''' as Nothing.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        UcMallAtriaShoppingGalleryFormat1.MallName = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.AtriaShoppingGallery)

    End Sub

    Private Sub btnOpenAPIDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenAPIDocument.Click
        NavigateMallAPI("AtriaShoppingGalleryAPI")
    End Sub
End Class
