Public Class smpsi20220BrandOutletBased

    ''' <summary>
    ''' The designer leaves no tab selected, so index 0 opens the Settings tab.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bvcMain.SelectedTabIndex = 0

    End Sub
    Private Sub BackstageViewButtonItemClose_ItemClick(sender As Object, e As DevExpress.XtraBars.Ribbon.BackstageViewItemEventArgs) Handles BackstageViewButtonItemClose.ItemClick
        Me.Close()
    End Sub
End Class
