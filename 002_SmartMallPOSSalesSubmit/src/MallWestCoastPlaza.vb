''' <summary>
''' Settings for West Coast Plaza: tenant ID, export folder, FTP upload details and the running
''' receipt number, stored in table AcMallWestCoastPlaza of i-Mall.dat.
''' </summary>
Public Class MallWestCoastPlaza

    ''' <summary>
    ''' Each property only passes its value to or from its backing field; nothing validates or
    ''' converts it, so Nothing or malformed text is kept as given.
    ''' </summary>
    Private FTenantID As String
    Private FFileExportDirectory As String
    ''' <summary>
    ''' Upload switch kept as text rather than Boolean; callers decide which text turns the upload
    ''' on.
    ''' </summary>
    Private FIsUploadToFtp As String
    Private FMallFtpAddress As String
    ''' <summary>
    ''' Port number kept as text, so a caller that needs an integer converts it and must deal with
    ''' non-numeric input.
    ''' </summary>
    Private FMallFtpPortNo As String
    Private FMallFtpUserName As String
    Private FMallFtpPassword As String
    ''' <summary>
    ''' Running receipt number kept as text; a caller must convert it before adding to it and store
    ''' it back as text, since the setter takes strings only.
    ''' </summary>
    Private FAutoRunningNo As String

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

    Public Property AutoRunningNo() As String
        Get
            Return FAutoRunningNo
        End Get
        Set(ByVal value As String)
            FAutoRunningNo = value
        End Set
    End Property
End Class
