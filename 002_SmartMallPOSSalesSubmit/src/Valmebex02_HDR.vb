''' <summary>
''' Builds the HDR line of the Valmebex export: "HDR", four values set by the caller, then the fixed
''' currency "MYR" and party type "CL", all joined by the comma from Valmebex_Base. Result reads the
''' fields on every call, and fields left as Nothing give empty parts.
''' </summary>
Public Class Valmebex02_HDR
    Inherits Valmebex_Base

    Private Const Cmd_Code As String = "HDR"

    Private FSalesReportNumber As String
    Private FSalesReportDate As String
    Private FCustomerLocationID As String
    Private FSalesLocationID As String

    ''' <summary>
    ''' Constants without properties, so every HDR line ends with ",MYR,CL".
    ''' </summary>
    Private Const CurrencyCode As String = "MYR" 'Constant Value
    Private Const PartyTypeCode As String = "CL" 'Constant Value


    Public ReadOnly Property Result As String
        Get
            Dim tmpResult As New System.Text.StringBuilder
            tmpResult.Append(Cmd_Code)
            tmpResult.Append(Seperator)
            tmpResult.Append(FSalesReportNumber)
            tmpResult.Append(Seperator)
            ' Written as set; no date formatting or validation happens here.
            tmpResult.Append(FSalesReportDate)
            tmpResult.Append(Seperator)
            ' No quoting, so a comma inside an ID would split it into two parts.
            tmpResult.Append(FCustomerLocationID)
            tmpResult.Append(Seperator)
            tmpResult.Append(FSalesLocationID)
            tmpResult.Append(Seperator)
            tmpResult.Append(CurrencyCode)
            tmpResult.Append(Seperator)
            tmpResult.Append(PartyTypeCode)
            ' For example, number "S1", date "D", customer "C" and sales "L" give
            ' "HDR,S1,D,C,L,MYR,CL".
            Return tmpResult.ToString
        End Get
    End Property

    Public Property SalesReportNumber As String
        Get
            Return FSalesReportNumber
        End Get
        Set(value As String)
            FSalesReportNumber = value
        End Set
    End Property

    Public Property SalesReportDate As String
        Get
            Return FSalesReportDate
        End Get
        Set(value As String)
            FSalesReportDate = value
        End Set
    End Property

    Public Property CustomerLocationID As String
        Get
            Return FCustomerLocationID
        End Get
        Set(value As String)
            FCustomerLocationID = value
        End Set
    End Property

    Public Property SalesLocationID As String
        Get
            Return FSalesLocationID
        End Get
        Set(value As String)
            FSalesLocationID = value
        End Set
    End Property
End Class
