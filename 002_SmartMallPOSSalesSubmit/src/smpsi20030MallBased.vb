''' <summary>
''' Form that starts its backstage view on the first tab, opens PDF documents from a Mall API folder
''' beside the executable, and closes from the backstage Close item.
''' </summary>
Public Class smpsi20030MallBased

#Region "Form Methods"
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bvcMain.SelectedTabIndex = 0
    End Sub
#End Region

#Region "Mall API Linking"
    ' Open Mall API Document
    Public Sub NavigateMallAPI(strFileName As String)
        Try
            If Not DesignMode Then
                ' For strFileName "Guide" this builds "<exe folder>\Mall API\Guide.pdf", so
                ' callers pass the name without an extension.
                Dim strFilePath As String = (IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\" & strFileName & ".pdf")
                ' A missing file is ignored without any message.
                If IO.File.Exists(strFilePath) Then
                    Process.Start(strFilePath)
                End If
            End If
        Catch ex As Exception
            ' Any failure here, including from Process.Start, shows the full exception text.
            MessageBox.Show(ex.ToString, "Mall API Documentation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
#End Region

    Private Sub BackstageViewButtonItemClose_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.BackstageViewItemEventArgs) Handles BackstageViewButtonItemClose.ItemClick
        Me.Close()
    End Sub


    Private Sub btnOpenAPIDocument_Click(sender As System.Object, e As System.EventArgs) Handles btnOpenAPIDocument.Click

    End Sub
End Class
