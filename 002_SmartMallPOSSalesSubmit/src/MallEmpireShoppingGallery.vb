''' <summary>
''' Stores the connection settings for a POS database as six strings, with no logic of its own; each
''' is Nothing until set.
''' </summary>
Public Class MallEmpireShoppingGallery

    ''' <summary>
    ''' Instance and database name are kept as given, with no check that they are non-empty or
    ''' reachable.
    ''' </summary>
    Private FPOSDatabaseInstance As String
    Private FPOSDatabaseName As String
    Private FPOSDatabaseUserName As String
    Private FPOSDatabasePassword As String
    ''' <summary>
    ''' Kept as text rather than a Boolean, so the caller decides which values mean integrated
    ''' security.
    ''' </summary>
    Private FPOSDatabaseIsIntegratedSecurity As String
    ''' <summary>
    ''' Stored apart from the four parts above. This class never builds it from them, so the two can
    ''' disagree if only one side is set.
    ''' </summary>
    Private FPOSDatabaseConnectionString As String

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
End Class
