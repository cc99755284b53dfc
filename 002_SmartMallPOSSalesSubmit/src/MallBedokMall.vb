' Stores one tenant's export and upload settings together with a running number and a DataTable;
' System.Data is imported for the table type. All properties are plain get/set pass-throughs with
' no checks. The strings stay Nothing until set, while the table exists from construction.
Imports System.Data

Public Class MallBedokMall

    Private FTenantID As String
    Private FFileExportDirectory As String
    ''' <summary>
    ''' A String flag, so its accepted values are whatever the reading code compares against.
    ''' </summary>
    Private FIsUploadToFtp As String
    Private FMallFtpAddress As String
    Private FMallFtpPortNo As String
    Private FMallFtpUserName As String
    Private FMallFtpPassword As String
    ''' <summary>
    ''' Kept as a String, so any zero-padding stays exactly as stored, and nothing here increments
    ''' it.
    ''' </summary>
    Private FAutoRunningNo As String
    ''' <summary>
    ''' Created empty, with no columns or rows, under a fixed table name. Callers must add a schema
    ''' or assign a filled table before reading rows.
    ''' </summary>
    Private FMallPosReg As DataTable = New DataTable("AcMallBedokMallPosReg")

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

    Public Property MallPosReg() As DataTable
        Get
            Return FMallPosReg
        End Get
        Set(ByVal value As DataTable)
            ' Assigning replaces the object outright, dropping the table made at construction
            ' along with its name. Nothing is accepted too.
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
