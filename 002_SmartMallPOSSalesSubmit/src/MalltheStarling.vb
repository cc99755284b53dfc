''' <summary>
''' Settings for the Starling: tenant ID, export folder, FTP upload details, the date sales
''' submission starts from and the register of POS terminals, stored in tables AcMalltheStarling
''' and AcMalltheStarlingPosReg of i-Mall.dat.
''' </summary>
Public Class MalltheStarling

    ''' <summary>
    ''' All properties are plain get/set over their backing fields with no checks, so values arrive
    ''' and leave exactly as set.
    ''' </summary>
    Private FTenantID As String
    Private FFileExportDirectory As String
    ''' <summary>
    ''' The upload switch and the FTP port below are text, so callers convert and compare them
    ''' themselves.
    ''' </summary>
    Private FIsUploadToFtp As String
    Private FMallFtpAddress As String
    Private FMallFtpPortNo As String
    Private FMallFtpUserName As String
    Private FMallFtpPassword As String
    ''' <summary>
    ''' As a Date value type this is never Nothing; until set it holds Date.MinValue, so every real
    ''' date compares as later than it.
    ''' </summary>
    Private FSalesSubmissionEffectiveDate As Date
    ''' <summary>
    ''' Each instance creates its own empty table, named AcMalltheStarlingPosReg and with no
    ''' columns, so the getter returns a table rather than Nothing unless the setter is given
    ''' Nothing.
    ''' </summary>
    Private FMallPosReg As DataTable = New DataTable("AcMalltheStarlingPosReg")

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

    Public Property SalesSubmissionEffectiveDate() As Date
        Get
            Return FSalesSubmissionEffectiveDate
        End Get
        Set(ByVal value As Date)
            FSalesSubmissionEffectiveDate = value
        End Set
    End Property

    Public Property MallPosReg() As DataTable
        Get
            Return FMallPosReg
        End Get
        Set(ByVal value As DataTable)
            ' Replaces the whole table object; anyone still holding the previous table keeps
            ' seeing its rows, not the new ones.
            FMallPosReg = value
        End Set
    End Property
End Class
