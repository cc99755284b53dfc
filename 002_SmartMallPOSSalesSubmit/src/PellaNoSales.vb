''' <summary>
''' One receipt sent to PellaNo's RESTful service. The property names are the JSON keys.
''' </summary>
Public Class PellaNoSales
    Public Property ReceiptNo As String
    Public Property ReceiptDateAndTime As String
    Public Property SubTotal As Decimal
    Public Property DiscountPercent As Decimal
    Public Property DiscountAmount As Decimal
    Public Property GstPercent As Decimal
    Public Property GstAmount As Decimal
    Public Property ServiceChargePercent As Decimal
    Public Property ServiceChargeAmount As Decimal
    Public Property GrandTotal As Decimal
    Public Property IsTest As Boolean
    Public Property IsVoid As Boolean
End Class
