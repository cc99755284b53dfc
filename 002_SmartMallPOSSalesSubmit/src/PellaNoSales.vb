''' <summary>
''' One receipt sent to PellaNo's RESTful service. The property names are the JSON keys.
''' </summary>
Public Class PellaNoSales

    ''' <summary>
    ''' Each property is a plain get/set over its field; nothing here computes, rounds or
    ''' cross-checks values, so the caller must fill in both the percent and the amount of each
    ''' charge.
    ''' </summary>
    Private FReceiptNo As String
    ''' <summary>
    ''' Date and time held as text, so the caller chooses its format; it is kept as given, with no
    ''' parsing here.
    ''' </summary>
    Private FReceiptDateAndTime As String
    ''' <summary>
    ''' Amounts are Decimal rather than Double, so sums such as 0.10 + 0.20 give exactly 0.30; unset
    ''' amounts are 0.
    ''' </summary>
    Private FSubTotal As Decimal
    Private FDiscountPercent As Decimal
    Private FDiscountAmount As Decimal
    Private FGstPercent As Decimal
    Private FGstAmount As Decimal
    ''' <summary>
    ''' Service charge percent and amount are independent fields; changing one leaves the other as
    ''' it was.
    ''' </summary>
    Private FServiceChargePercent As Decimal
    Private FServiceChargeAmount As Decimal
    ''' <summary>
    ''' GrandTotal is stored as set, not computed from the other amounts, so it stays 0 unless the
    ''' caller assigns it.
    ''' </summary>
    Private FGrandTotal As Decimal
    ''' <summary>
    ''' Both flags default to False until set, so a receipt is neither a test nor void unless the
    ''' caller says so.
    ''' </summary>
    Private FIsTest As Boolean
    Private FIsVoid As Boolean

    Public Property ReceiptNo() As String
        Get
            Return FReceiptNo
        End Get
        Set(ByVal value As String)
            FReceiptNo = value
        End Set
    End Property

    Public Property ReceiptDateAndTime() As String
        Get
            Return FReceiptDateAndTime
        End Get
        Set(ByVal value As String)
            FReceiptDateAndTime = value
        End Set
    End Property

    Public Property SubTotal() As Decimal
        Get
            Return FSubTotal
        End Get
        Set(ByVal value As Decimal)
            FSubTotal = value
        End Set
    End Property

    Public Property DiscountPercent() As Decimal
        Get
            Return FDiscountPercent
        End Get
        Set(ByVal value As Decimal)
            FDiscountPercent = value
        End Set
    End Property

    Public Property DiscountAmount() As Decimal
        Get
            Return FDiscountAmount
        End Get
        Set(ByVal value As Decimal)
            FDiscountAmount = value
        End Set
    End Property

    Public Property GstPercent() As Decimal
        Get
            Return FGstPercent
        End Get
        Set(ByVal value As Decimal)
            FGstPercent = value
        End Set
    End Property

    Public Property GstAmount() As Decimal
        Get
            Return FGstAmount
        End Get
        Set(ByVal value As Decimal)
            FGstAmount = value
        End Set
    End Property

    Public Property ServiceChargePercent() As Decimal
        Get
            Return FServiceChargePercent
        End Get
        Set(ByVal value As Decimal)
            FServiceChargePercent = value
        End Set
    End Property

    Public Property ServiceChargeAmount() As Decimal
        Get
            Return FServiceChargeAmount
        End Get
        Set(ByVal value As Decimal)
            FServiceChargeAmount = value
        End Set
    End Property

    Public Property GrandTotal() As Decimal
        Get
            Return FGrandTotal
        End Get
        Set(ByVal value As Decimal)
            FGrandTotal = value
        End Set
    End Property

    Public Property IsTest() As Boolean
        Get
            Return FIsTest
        End Get
        Set(ByVal value As Boolean)
            FIsTest = value
        End Set
    End Property

    Public Property IsVoid() As Boolean
        Get
            Return FIsVoid
        End Get
        Set(ByVal value As Boolean)
            FIsVoid = value
        End Set
    End Property
End Class
