''' <summary>
''' Settings for The Mines: tenant ID, export folder and FTP upload details, stored in table
''' AcMallTheMines of i-Mall.dat.
''' </summary>
Public Class MallTheMines

    ''' <summary>
    ''' Every property below only reads or writes its backing field, with no checks or conversion,
    ''' so whatever value a caller sets, Nothing included, comes back unchanged.
    ''' </summary>
    Private FTenantID As String
    Private FFileExportDirectory As String
    ''' <summary>
    ''' Upload switch held as text, not Boolean, so its meaning depends on how callers compare it.
    ''' </summary>
    Private FIsUploadToFtp As String
    Private FMallFtpAddress As String
    ''' <summary>
    ''' Port held as text; nothing here checks that it is numeric, so a caller needing a number must
    ''' convert it and handle bad input.
    ''' </summary>
    Private FMallFtpPortNo As String
    Private FMallFtpUserName As String
    ''' <summary>
    ''' Returned by the getter exactly as stored, in plain text.
    ''' </summary>
    Private FMallFtpPassword As String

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

    Public Property IsUploadToFtp() As String
        Get
            Return FIsUploadToFtp
        End Get
        Set(ByVal value As String)
            FIsUploadToFtp = value
        End Set
    End Property

    Public Property MallFtpAddress() As String
        Get
            Return FMallFtpAddress
        End Get
        Set(ByVal value As String)
            FMallFtpAddress = value
        End Set
    End Property

    Public Property MallFtpPortNo() As String
        Get
            Return FMallFtpPortNo
        End Get
        Set(ByVal value As String)
            FMallFtpPortNo = value
        End Set
    End Property

    Public Property MallFtpUserName() As String
        Get
            Return FMallFtpUserName
        End Get
        Set(ByVal value As String)
            FMallFtpUserName = value
        End Set
    End Property

    Public Property MallFtpPassword() As String
        Get
            Return FMallFtpPassword
        End Get
        Set(ByVal value As String)
            FMallFtpPassword = value
        End Set
    End Property
End Class
