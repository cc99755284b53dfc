''' <summary>
''' Holds only a tenant ID and an export directory, both plain strings stored and returned
''' unchanged, with no upload settings.
''' </summary>
Public Class MallParadigmMall

    Private FTenantID As String
    Private FFileExportDirectory As String

    Public Property TenantID() As String
        Get
            Return FTenantID
        End Get
        Set(ByVal value As String)
            FTenantID = value
        End Set
    End Property

    Public Property FileExportDirectory() As String
        Get
            Return FFileExportDirectory
        End Get
        Set(ByVal value As String)
            FFileExportDirectory = value
        End Set
    End Property
End Class
