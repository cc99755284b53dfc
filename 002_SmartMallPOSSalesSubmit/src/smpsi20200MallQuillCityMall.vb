Imports System.Windows.Forms

Public Class smpsi20200MallQuillCityMall

    ''' <summary>
    ''' Set MallName only after InitializeComponent, which creates this panel and resets MallName to
    ''' Nothing.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        UcMallQuillCityMallFormat1.MallName = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.QuillCityMall)
    End Sub

    Private Sub btnOpenAPIDocument_Click(sender As Object, e As EventArgs) Handles btnOpenAPIDocument.Click
        Me.NavigateMallAPI("QuillCityMallAPI")
    End Sub
End Class
