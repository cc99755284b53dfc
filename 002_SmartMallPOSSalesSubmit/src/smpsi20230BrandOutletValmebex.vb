''' <summary>
''' Brand outlet form whose inherited Settings page hosts the Valmebex format control.
''' </summary>
Public Class smpsi20230BrandOutletValmebex

    ''' <summary>
    ''' Set Brand Outlet name on the format control
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        UcBrandOutletValmebexFormat1.BrandOutletName = SmartUserSystemSetting.GetSystemBrandOutletName(SmartUserSystemSetting.SystemBrandOutletName.Valmebex)
    End Sub
End Class
