Public Class smpsi20260MallDesignVillage

    ''' <summary>
    ''' Set MallName only after InitializeComponent, because the designer code assigns it Nothing
    ''' first.
    ''' </summary>
    Sub New()


        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        UcMallDesignVillageFormat1.MallName = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.DesignVillage)



    End Sub

    Private Sub btnOpenAPIDocument_Click(sender As Object, e As EventArgs) Handles btnOpenAPIDocument.Click

        NavigateMallAPI("DesignVillageAPI")

    End Sub

End Class
