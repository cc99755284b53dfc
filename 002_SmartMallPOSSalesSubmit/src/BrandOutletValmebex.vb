''' <summary>
''' Holds the per-outlet settings for the Valmebex sales report export: party IDs, ILN codes, export
''' folder and SFTP upload details. Every value is kept as text.
''' </summary>
Public Class BrandOutletValmebex
    ''' <summary>
    ''' Stored as given; neither this field nor FShipToID is checked or trimmed, so the getter
    ''' returns exactly what was last set, including Nothing.
    ''' </summary>
    Private FSoldToID As String
    Private FShipToID As String
    ''' <summary>
    ''' Valmebex01_MSG has properties of the same names, written there as the second and third MSG
    ''' fields.
    ''' </summary>
    Private FTradingPartnerILN As String
    Private FValmebexILN As String
    ''' <summary>
    ''' Kept as text; the class does not check that the folder exists or that the path is well
    ''' formed.
    ''' </summary>
    Private FFileExportDirectory As String
    ''' <summary>
    ''' A String rather than a Boolean, so which values count as yes or no is decided by the code
    ''' that reads it; no conversion happens here.
    ''' </summary>
    Private FIsUploadToSFtp As String
    ''' <summary>
    ''' Address, port, user name, password and remote path are used together for the upload, but
    ''' they are independent fields with no check that they are all set.
    ''' </summary>
    Private FBrandOutletSFtpAddress As String
    ''' <summary>
    ''' Held as text; turning it into a port number, and failing on a value that is not a number, is
    ''' left to the caller.
    ''' </summary>
    Private FBrandOutletSFtpPortNo As String
    Private FBrandOutletSFtpUserName As String
    ''' <summary>
    ''' Returned by its property exactly as stored; this class does not mask or transform it.
    ''' </summary>
    Private FBrandOutletSFtpPassword As String
    Private FBrandOutletSFtpRemotePath As String
    ''' <summary>
    ''' Kept as text like the rest, so any arithmetic on it needs a conversion first, and the result
    ''' must be written back through the setter to be kept.
    ''' </summary>
    Private FAutoRunningNo As String


    Public Property SoldToID As String
        Get
            Return FSoldToID
        End Get
        Set(value As String)
            FSoldToID = value
        End Set
    End Property

    Public Property ShipToID As String
        Get
            Return FShipToID
        End Get
        Set(value As String)
            FShipToID = value
        End Set
    End Property

    Public Property TradingPartnerILN As String
        Get
            Return FTradingPartnerILN
        End Get
        Set(value As String)
            FTradingPartnerILN = value
        End Set
    End Property

    Public Property ValmebexILN As String
        Get
            Return FValmebexILN
        End Get
        Set(value As String)
            FValmebexILN = value
        End Set
    End Property

    Public Property FileExportDirectory As String
        Get
            Return FFileExportDirectory
        End Get
        Set(value As String)
            FFileExportDirectory = value
        End Set
    End Property

    Public Property IsUploadToSFtp As String
        Get
            Return FIsUploadToSFtp
        End Get
        Set(value As String)
            FIsUploadToSFtp = value
        End Set
    End Property

    Public Property BrandOutletSFtpAddress As String
        Get
            Return FBrandOutletSFtpAddress
        End Get
        Set(value As String)
            FBrandOutletSFtpAddress = value
        End Set
    End Property

    Public Property BrandOutletSFtpPortNo As String
        Get
            Return FBrandOutletSFtpPortNo
        End Get
        Set(value As String)
            FBrandOutletSFtpPortNo = value
        End Set
    End Property

    Public Property BrandOutletSFtpUserName As String
        Get
            Return FBrandOutletSFtpUserName
        End Get
        Set(value As String)
            FBrandOutletSFtpUserName = value
        End Set
    End Property

    Public Property BrandOutletSFtpPassword As String
        Get
            Return FBrandOutletSFtpPassword
        End Get
        Set(value As String)
            FBrandOutletSFtpPassword = value
        End Set
    End Property

    Public Property BrandOutletSFtpRemotePath As String
        Get
            Return FBrandOutletSFtpRemotePath
        End Get
        Set(value As String)
            FBrandOutletSFtpRemotePath = value
        End Set
    End Property

    Public Property AutoRunningNo As String
        Get
            Return FAutoRunningNo
        End Get
        Set(value As String)
            FAutoRunningNo = value
        End Set
    End Property
End Class
