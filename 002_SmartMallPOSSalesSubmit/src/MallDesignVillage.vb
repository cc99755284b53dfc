' Stores one tenant's export settings, SFTP-named upload settings with a remote path, a running
' number and a DataTable; System.Data is imported for the table type. Every property simply stores
' and returns its value, with no validation or conversion. String members are Nothing until
' assigned, whereas the table is created with the instance.
Imports System.Data

Public Class MallDesignVillage

    Private FTenantID As String
    Private FFileExportDirectory As String
    ''' <summary>
    ''' The upload flag is text, not Boolean, so its meaning rests with the caller's comparison.
    ''' </summary>
    Private FIsUploadToSFtp As String
    Private FMallSFtpAddress As String
    ''' <summary>
    ''' Port held as a string and never parsed or range-checked here.
    ''' </summary>
    Private FMallSFtpPortNo As String
    Private FMallSFtpUserName As String
    Private FMallSFtpPassword As String
    ''' <summary>
    ''' Stored as given, with no slash added or removed, so joining it with a file name is the
    ''' caller's job.
    ''' </summary>
    Private FMallSFtpRemotePath As String
    ''' <summary>
    ''' A string, so leading zeros survive; this class never advances the number.
    ''' </summary>
    Private FAutoRunningNo As String
    ''' <summary>
    ''' Starts as an empty, schema-less table with a fixed name, so it has no columns until a caller
    ''' defines them or swaps in another table.
    ''' </summary>
    Private FMallPosReg As DataTable = New DataTable("AcMallDesignVillagePosReg")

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

    Public Property IsUploadToSFtp() As String
        Get
            Return FIsUploadToSFtp
        End Get
        Set(ByVal value As String)
            FIsUploadToSFtp = value
        End Set
    End Property

    Public Property MallSFtpAddress() As String
        Get
            Return FMallSFtpAddress
        End Get
        Set(ByVal value As String)
            FMallSFtpAddress = value
        End Set
    End Property

    Public Property MallSFtpPortNo() As String
        Get
            Return FMallSFtpPortNo
        End Get
        Set(ByVal value As String)
            FMallSFtpPortNo = value
        End Set
    End Property

    Public Property MallSFtpUserName() As String
        Get
            Return FMallSFtpUserName
        End Get
        Set(ByVal value As String)
            FMallSFtpUserName = value
        End Set
    End Property

    Public Property MallSFtpPassword() As String
        Get
            Return FMallSFtpPassword
        End Get
        Set(ByVal value As String)
            FMallSFtpPassword = value
        End Set
    End Property

    Public Property MallSFtpRemotePath() As String
        Get
            Return FMallSFtpRemotePath
        End Get
        Set(ByVal value As String)
            FMallSFtpRemotePath = value
        End Set
    End Property

    Public Property MallPosReg() As DataTable
        Get
            Return FMallPosReg
        End Get
        Set(ByVal value As DataTable)
            ' The setter swaps the whole table object and accepts Nothing, after which reading
            ' rows through this property would fail.
            FMallPosReg = value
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
