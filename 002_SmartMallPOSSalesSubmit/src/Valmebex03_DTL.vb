''' <summary>
''' Builds one DTL line of the Valmebex export: "DTL", the line item number, a fixed department
''' column, then product number, quantity, sales value and sales price, joined by the comma from
''' Valmebex_Base. The line item number is held as an Integer behind a String property, so it goes
''' through a numeric conversion when set. The other values are written exactly as set.
''' </summary>
Public Class Valmebex03_DTL
    Inherits Valmebex_Base

    Private Const Cmd_Code As String = "DTL"

    Private FLIneItemNo As Integer
    ''' <summary>
    ''' A constant, so the department column has no setter and is identical on every line.
    ''' </summary>
    Private Const Department As String = ""
    Private FProductNumber As String
    Private FQuantity As String
    Private FSalesValue As String
    Private FSalesPrice As String


    Public ReadOnly Property Result As String
        Get
            Dim tmpResult As New System.Text.StringBuilder
            tmpResult.Append(Cmd_Code)
            tmpResult.Append(Seperator)
            ' Appends the Integer field itself, so an unset line number is written as 0.
            tmpResult.Append(FLIneItemNo)
            tmpResult.Append(Seperator)
            tmpResult.Append(Department)
            tmpResult.Append(Seperator)
            tmpResult.Append(FProductNumber)
            tmpResult.Append(Seperator)
            tmpResult.Append(FQuantity)
            tmpResult.Append(Seperator)
            tmpResult.Append(FSalesValue)
            tmpResult.Append(Seperator)
            tmpResult.Append(FSalesPrice)
            Return tmpResult.ToString
        End Get
    End Property

    ''' <summary>
    ''' Setting "003" stores 3, and both the getter and Result then give "3". Text that is not a
    ''' number throws InvalidCastException.
    ''' </summary>
    Public Property LineItemNo As String
        Get
            Return FLIneItemNo
        End Get
        Set(value As String)
            FLIneItemNo = value
        End Set
    End Property

    Public Property ProductNumber As String
        Get
            Return FProductNumber
        End Get
        Set(value As String)
            FProductNumber = value
        End Set
    End Property

    Public Property Quantity As String
        Get
            Return FQuantity
        End Get
        Set(value As String)
            FQuantity = value
        End Set
    End Property

    Public Property SalesValue As String
        Get
            Return FSalesValue
        End Get
        Set(value As String)
            FSalesValue = value
        End Set
    End Property

    Public Property SalesPrice As String
        Get
            Return FSalesPrice
        End Get
        Set(value As String)
            FSalesPrice = value
        End Set
    End Property
End Class
