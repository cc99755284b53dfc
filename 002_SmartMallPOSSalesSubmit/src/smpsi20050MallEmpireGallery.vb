Public Class smpsi20050MallEmpireGallery

    ''' <summary>
    ''' Must run after InitializeComponent, which creates the format control and sets its MallName
    ''' to Nothing.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        UcMallEmpireShoppingGalleryFormat1.MallName = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.EmpireShoppingGallery)

    End Sub

    Private Sub btnOpenAPIDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenAPIDocument.Click
        NavigateMallAPI("EmpireShoppingGalleryAPI")
    End Sub
End Class
