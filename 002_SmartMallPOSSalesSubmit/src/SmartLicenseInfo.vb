''' <summary>
''' Holds the running product's licensing and support details as one shared object: activation,
''' expiry and block status, the registered company, service provider contact data, cover
''' subscription data and feature switches. Every member except CoverDateIsValid is a plain stored
''' value with no checks or side effects. Flags such as ProductIsExpired or ProductIsBlock are
''' therefore not derived from the dates beside them, and whatever code fills this object has to set
''' them consistently. CoverDateIsValid is the only computed member and asks a license reader about
''' CoverProductSerialKey on every read.
''' </summary>
Public Class SmartLicenseInfo
    Private Shared FInstance As SmartLicenseInfo
    ''' <summary>
    ''' The object is built on the first call and the same one is returned afterwards, so values set
    ''' once are seen by every reader in the process. Until set, strings are Nothing, flags False,
    ''' counts 0 and dates Date.MinValue.
    ''' </summary>
    Public Shared Function Instance() As SmartLicenseInfo
        If FInstance Is Nothing Then FInstance = New SmartLicenseInfo
        Return FInstance
    End Function

    ' Product Info
    Private FAcLicenseModuleHID As String
    Public Property AcLicenseModuleHID() As String
        Get
            Return FAcLicenseModuleHID
        End Get
        Set(ByVal value As String)
            FAcLicenseModuleHID = value
        End Set
    End Property

    ''' <summary>
    ''' Stored independently of ProductActivationDate; nothing here sets one from the other.
    ''' </summary>
    Private FProductIsActivate As Boolean
    Public Property ProductIsActivate() As Boolean
        Get
            Return FProductIsActivate
        End Get
        Set(ByVal value As Boolean)
            FProductIsActivate = value
        End Set
    End Property

    Private FProductRegisteredToCompanyName As String
    Public Property ProductRegisteredToCompanyName() As String
        Get
            Return FProductRegisteredToCompanyName
        End Get
        Set(ByVal value As String)
            FProductRegisteredToCompanyName = value
        End Set
    End Property

    Private FProductRegisteredToCompanyROC As String
    Public Property ProductRegisteredToCompanyROC() As String
        Get
            Return FProductRegisteredToCompanyROC
        End Get
        Set(ByVal value As String)
            FProductRegisteredToCompanyROC = value
        End Set
    End Property

    ''' <summary>
    ''' ProductSerialKey is kept separate from both CoverProductSerialKey and CoverSerialKey, and no
    ''' member here reads it.
    ''' </summary>
    Private FProductSerialKey As String
    Public Property ProductSerialKey() As String
        Get
            Return FProductSerialKey
        End Get
        Set(ByVal value As String)
            FProductSerialKey = value
        End Set
    End Property

    ''' <summary>
    ''' CoverDateIsValid checks this key, not ProductSerialKey and not CoverSerialKey, so it must be
    ''' filled before that property is read.
    ''' </summary>
    Private FCoverProductSerialKey As String
    Public Property CoverProductSerialKey() As String
        Get
            Return FCoverProductSerialKey
        End Get
        Set(ByVal value As String)
            FCoverProductSerialKey = value
        End Set
    End Property

    Private FProductActivationDate As Date
    Public Property ProductActivationDate() As Date
        Get
            Return FProductActivationDate
        End Get
        Set(ByVal value As Date)
            FProductActivationDate = value
        End Set
    End Property

    Private FProductLicenseType As String
    Public Property ProductLicenseType() As String
        Get
            Return FProductLicenseType
        End Get
        Set(ByVal value As String)
            FProductLicenseType = value
        End Set
    End Property

    ''' <summary>
    ''' Plain Integer with no range check; it reads 0 until assigned.
    ''' </summary>
    Private FProductLicenseUserCount As Integer
    Public Property ProductLicenseUserCount() As Integer
        Get
            Return FProductLicenseUserCount
        End Get
        Set(ByVal value As Integer)
            FProductLicenseUserCount = value
        End Set
    End Property

    ''' <summary>
    ''' ProductIsBlock and ProductBlockFromDate are independent. The class never compares the block
    ''' date with today or sets the flag from it, and ProductBlockMessage is simply stored text.
    ''' </summary>
    Private FProductIsBlock As Boolean
    Public Property ProductIsBlock() As Boolean
        Get
            Return FProductIsBlock
        End Get
        Set(ByVal value As Boolean)
            FProductIsBlock = value
        End Set
    End Property

    Private FProductBlockFromDate As Date
    Public Property ProductBlockFromDate() As Date
        Get
            Return FProductBlockFromDate
        End Get
        Set(ByVal value As Date)
            FProductBlockFromDate = value
        End Set
    End Property

    Private FProductBlockMessage As String
    Public Property ProductBlockMessage() As String
        Get
            Return FProductBlockMessage
        End Get
        Set(ByVal value As String)
            FProductBlockMessage = value
        End Set
    End Property

    ''' <summary>
    ''' The expiry date and ProductIsExpired below are likewise stored apart; changing one does not
    ''' update the other.
    ''' </summary>
    Private FProductExpiryDate As Date
    Public Property ProductExpiryDate() As Date
        Get
            Return FProductExpiryDate
        End Get
        Set(ByVal value As Date)
            FProductExpiryDate = value
        End Set
    End Property

    Private FProductIsExpired As Boolean
    Public Property ProductIsExpired() As Boolean
        Get
            Return FProductIsExpired
        End Get
        Set(ByVal value As Boolean)
            FProductIsExpired = value
        End Set
    End Property

    ''' <summary>
    ''' The service provider fields are free text passed through unchanged, and each is Nothing
    ''' until set.
    ''' </summary>
    Private FServiceProviderName As String
    Public Property ServiceProviderName() As String
        Get
            Return FServiceProviderName
        End Get
        Set(ByVal value As String)
            FServiceProviderName = value
        End Set
    End Property

    Private FServiceProviderContactPerson As String
    Public Property ServiceProviderContactPerson() As String
        Get
            Return FServiceProviderContactPerson
        End Get
        Set(ByVal value As String)
            FServiceProviderContactPerson = value
        End Set
    End Property

    Private FServiceProviderTelephone As String
    Public Property ServiceProviderTelephone() As String
        Get
            Return FServiceProviderTelephone
        End Get
        Set(ByVal value As String)
            FServiceProviderTelephone = value
        End Set
    End Property

    Private FServiceProviderFax As String
    Public Property ServiceProviderFax() As String
        Get
            Return FServiceProviderFax
        End Get
        Set(ByVal value As String)
            FServiceProviderFax = value
        End Set
    End Property

    Private FServiceProviderEmail As String
    Public Property ServiceProviderEmail() As String
        Get
            Return FServiceProviderEmail
        End Get
        Set(ByVal value As String)
            FServiceProviderEmail = value
        End Set
    End Property

    Private FServiceProviderWebSite As String
    Public Property ServiceProviderWebSite() As String
        Get
            Return FServiceProviderWebSite
        End Get
        Set(ByVal value As String)
            FServiceProviderWebSite = value
        End Set
    End Property

    ''' <summary>
    ''' Stored apart from ServiceProviderWebSite; both are plain text with no format check.
    ''' </summary>
    Private FEldeNixWebSite As String
    Public Property EldeNixWebSite() As String
        Get
            Return FEldeNixWebSite
        End Get
        Set(ByVal value As String)
            FEldeNixWebSite = value
        End Set
    End Property

    ' Cover Info
    Private FCoverIsSubscribe As Boolean
    ''' <summary>
    ''' The cover block carries its own subscription flag, key, dates and day count, separate from
    ''' the product fields above.
    ''' </summary>
    Public Property CoverIsSubscribe() As Boolean
        Get
            Return FCoverIsSubscribe
        End Get
        Set(ByVal value As Boolean)
            FCoverIsSubscribe = value
        End Set
    End Property

    Private FCoverSerialKey As String
    Public Property CoverSerialKey() As String
        Get
            Return FCoverSerialKey
        End Get
        Set(ByVal value As String)
            FCoverSerialKey = value
        End Set
    End Property

    Private FCoverActivationDate As Date
    Public Property CoverActivationDate() As Date
        Get
            Return FCoverActivationDate
        End Get
        Set(ByVal value As Date)
            FCoverActivationDate = value
        End Set
    End Property

    Private FCoverExpiryDate As Date
    Public Property CoverExpiryDate() As Date
        Get
            Return FCoverExpiryDate
        End Get
        Set(ByVal value As Date)
            FCoverExpiryDate = value
        End Set
    End Property

    ''' <summary>
    ''' Stored, not computed from CoverExpiryDate, so code that changes one must update the other to
    ''' keep them in step.
    ''' </summary>
    Private FCoverDaysToExpire As Integer
    Public Property CoverDaysToExpire() As Integer
        Get
            Return FCoverDaysToExpire
        End Get
        Set(ByVal value As Integer)
            FCoverDaysToExpire = value
        End Set
    End Property

    ''' <summary>
    ''' Computed on each read: a new SmartLicenseReader is created and given CoverProductSerialKey.
    ''' The answer can therefore change between reads without any setter call, and each read repeats
    ''' the reader's work. It does not consult CoverExpiryDate, CoverDaysToExpire or
    ''' CoverIsSubscribe.
    ''' </summary>
    Public ReadOnly Property CoverDateIsValid() As Boolean
        Get
            Dim CoverReader As New SLR.SmartLicenseReader
            Return CoverReader.AgentCheckIsCoverDateValid(CoverProductSerialKey)
        End Get
    End Property

    ''' <summary>
    ''' Plain Integer, 0 until set; nothing here relates it to the cover dates.
    ''' </summary>
    Private FCoverYearVersion As Integer
    Public Property CoverYearVersion() As Integer
        Get
            Return FCoverYearVersion
        End Get
        Set(ByVal value As Integer)
            FCoverYearVersion = value
        End Set
    End Property

    Private FSmartBizModuleName As String
    Public Property SmartBizModuleName() As String
        Get
            Return FSmartBizModuleName
        End Get
        Set(ByVal value As String)
            FSmartBizModuleName = value
        End Set
    End Property

    Private FProductCountryName As String
    Public Property ProductCountryName() As String
        Get
            Return FProductCountryName
        End Get
        Set(ByVal value As String)
            FProductCountryName = value
        End Set
    End Property

    Private FICenter_Allow_Business_Intelligence As Boolean
    ''' <summary>
    ''' These feature switches default to False, so each feature stays off until the code filling
    ''' this object turns it on.
    ''' </summary>
    Public Property ICenter_Allow_Business_Intelligence() As Boolean
        Get
            Return FICenter_Allow_Business_Intelligence
        End Get
        Set(value As Boolean)
            FICenter_Allow_Business_Intelligence = value
        End Set
    End Property

    Private FICenter_Allow_Promotion As Boolean
    Public Property ICenter_Allow_Promotion() As Boolean
        Get
            Return FICenter_Allow_Promotion
        End Get
        Set(value As Boolean)
            FICenter_Allow_Promotion = value
        End Set
    End Property

    Private FPOS_CCTV_Integration As Boolean
    Public Property POS_CCTV_Integration() As Boolean
        Get
            Return FPOS_CCTV_Integration
        End Get
        Set(value As Boolean)
            FPOS_CCTV_Integration = value
        End Set
    End Property

    Private FPOS_INCard_Integration As Boolean
    Public Property POS_INCard_Integration() As Boolean
        Get
            Return FPOS_INCard_Integration
        End Get
        Set(value As Boolean)
            FPOS_INCard_Integration = value
        End Set
    End Property

End Class
