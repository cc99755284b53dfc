Imports System.Windows.Forms

Public Class smpsi20210MalltheStarling


    ''' <summary>
    ''' Set MallName only after InitializeComponent, which creates this panel and resets MallName to
    ''' Nothing.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        UcMalltheStarlingFormat1.MallName = SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.theStarling)
    End Sub

    Private Sub btnOpenAPIDocument_Click(sender As Object, e As EventArgs) Handles btnOpenAPIDocument.Click
        Me.NavigateMallAPI("theStarlingAPI")
    End Sub
End Class
