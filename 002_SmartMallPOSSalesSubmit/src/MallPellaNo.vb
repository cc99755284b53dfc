''' <summary>
''' Holds the POS database settings, a method option and an authentication key, and builds the
''' service addresses from one shared base. The two receipt URLs are recomputed from ServiceUrl on
''' every read, so an overridden base flows into both. DeleteTestDataUrl is a fixed constant that
''' ignores that setting. The instance properties are plain pass-throughs with no checks.
''' </summary>
Public Class MallPellaNo

    Private FPOSDatabaseInstance As String
    Private FPOSDatabaseName As String
    Private FPOSDatabaseUserName As String
    Private FPOSDatabasePassword As String
    Private FPOSDatabaseIsIntegratedSecurity As String
    ''' <summary>
    ''' Kept separately from the instance, name and credential parts; nothing here composes it from
    ''' them.
    ''' </summary>
    Private FPOSDatabaseConnectionString As String
    Private FMethodOption As String
    Private FAuthenticationKey As String

    ''' <summary>
    ''' The service's address, ending in a slash: the appSettings key PellaNoServiceUrl of the
    ''' program's i-Mall.exe.config, else the mall's own address.
    ''' </summary>
    Public Shared ReadOnly Property ServiceUrl As String
        Get
            ' AppSettings returns Nothing for a missing key, which is the only case where the
            ' built-in fallback is used. A key that is present but blank is returned as it is.
            Return If(System.Configuration.ConfigurationManager.AppSettings("PellaNoServiceUrl"), "https://tms.1utama.com.my/POS/POSService.svc/")
        End Get
    End Property
    Public Shared ReadOnly Property SendReceiptUrl As String
        Get
            ' Joined without adding a slash, so this relies on ServiceUrl ending in one. A base
            ' configured without the slash would fuse "SendReceipts" onto its last path segment.
            Return ServiceUrl & "SendReceipts"
        End Get
    End Property
    Public Shared ReadOnly Property GetReceiptUrl As String
        Get
            ' Ends in a slash so the caller can append a path argument directly.
            Return ServiceUrl & "GetReceipts/"
        End Get
    End Property
    ''' <summary>
    ''' Fixed at compile time and not derived from ServiceUrl, so the config override does not
    ''' redirect it.
    ''' </summary>
    Public Const DeleteTestDataUrl As String = "https://tms.1utama.com.my/POS/POSService.svc/ClearTestData/"
    Public Const UserAgent As String = ".NET Framework Test Client"

    Public Property POSDatabaseInstance() As String
        Get
            Return FPOSDatabaseInstance
        End Get
        Set(ByVal value As String)
            FPOSDatabaseInstance = value
        End Set
    End Property

    Public Property POSDatabaseName() As String
        Get
            Return FPOSDatabaseName
        End Get
        Set(ByVal value As String)
            FPOSDatabaseName = value
        End Set
    End Property

    Public Property POSDatabaseUserName() As String
        Get
            Return FPOSDatabaseUserName
        End Get
        Set(ByVal value As String)
            FPOSDatabaseUserName = value
        End Set
    End Property

    Public Property POSDatabasePassword() As String
        Get
            Return FPOSDatabasePassword
        End Get
        Set(ByVal value As String)
            FPOSDatabasePassword = value
        End Set
    End Property

    Public Property POSDatabaseIsIntegratedSecurity() As String
        Get
            Return FPOSDatabaseIsIntegratedSecurity
        End Get
        Set(ByVal value As String)
            FPOSDatabaseIsIntegratedSecurity = value
        End Set
    End Property

    Public Property POSDatabaseConnectionString() As String
        Get
            Return FPOSDatabaseConnectionString
        End Get
        Set(ByVal value As String)
            FPOSDatabaseConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as free text; this class does not restrict or interpret the option.
    ''' </summary>
    Public Property MethodOption() As String
        Get
            Return FMethodOption
        End Get
        Set(ByVal value As String)
            FMethodOption = value
        End Set
    End Property

    Public Property AuthenticationKey() As String
        Get
            Return FAuthenticationKey
        End Get
        Set(ByVal value As String)
            FAuthenticationKey = value
        End Set
    End Property
End Class
