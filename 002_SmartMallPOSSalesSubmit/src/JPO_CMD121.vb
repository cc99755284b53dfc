''' <summary>
''' Builds the pipe-delimited record for command code 121 from eleven amount, tax and discount
''' values, which callers set through the properties beforehand. Result reads the backing fields at
''' the moment it is called, so every setter must run before it. Nothing is cached after the string
''' is built. The separator comes from JPO_CMDBase, and the order of the appends in Result fixes the
''' record layout.
''' </summary>
Public Class JPO_CMD121
    Inherits JPO_CMDBase

    ''' <summary>
    ''' Always written as the first field of Result, ahead of the first separator.
    ''' </summary>
    Private Const Cmd_Code As String = "121"

    ''' <summary>
    ''' Backing fields start at zero or Nothing, so an unset Decimal prints as 0 and an unset String
    ''' leaves an empty field between two separators.
    ''' </summary>
    Private FSales As Decimal
    Private FDiscount As Decimal
    Private FCess As Decimal
    Private FCharges As Decimal
    Private FTax As Decimal
    Private FTax_Type As String
    Private FExempt_Gst As String
    Private FDiscount_Code As String
    Private FOther_Chg As Decimal
    Private FDiscount_Per As Decimal
    Private FRounding_Amt As Decimal


    Public ReadOnly Property Result() As String
        Get
            ' Emits 12 fields in a fixed order, with 11 separators and none trailing. Each Decimal
            ' prints through its own ToString under the current culture and keeps its scale. With
            ' Sales = 100.50D and Discount = 5D, the record starts "121|100.50|5|". Values are not
            ' escaped, so a | inside Tax_Type, Exempt_Gst or Discount_Code adds a field.
            Dim s As New System.Text.StringBuilder
            s.Append(Cmd_Code)
            s.Append(Me.Seperator)
            s.Append(Me.Sales)
            s.Append(Me.Seperator)
            s.Append(Me.Discount)
            s.Append(Me.Seperator)
            s.Append(Me.Cess)
            s.Append(Me.Seperator)
            s.Append(Me.Charges)
            s.Append(Me.Seperator)
            s.Append(Me.Tax)
            s.Append(Me.Seperator)
            ' String fields go in whole here, with no trimming or cutting to length, unlike the
            ' 131 record.
            s.Append(Me.Tax_Type)
            s.Append(Me.Seperator)
            s.Append(Me.Exempt_Gst)
            s.Append(Me.Seperator)
            s.Append(Me.Discount_Code)
            s.Append(Me.Seperator)
            s.Append(Me.Other_Chg)
            s.Append(Me.Seperator)
            s.Append(Me.Discount_Per)
            s.Append(Me.Seperator)
            s.Append(Me.Rounding_Amt)
            Return s.ToString
        End Get
    End Property

    ''' <summary>
    ''' Every property here is a plain pass-through with no validation, so negative or zero amounts
    ''' are stored and printed exactly as given.
    ''' </summary>
    Public Property Sales() As Decimal
        Get
            Return Me.FSales
        End Get
        Set(ByVal value As Decimal)
            Me.FSales = value
        End Set
    End Property

    Public Property Discount() As Decimal
        Get
            Return Me.FDiscount
        End Get
        Set(ByVal value As Decimal)
            Me.FDiscount = value
        End Set
    End Property

    Public Property Cess() As Decimal
        Get
            Return Me.FCess
        End Get
        Set(ByVal value As Decimal)
            Me.FCess = value
        End Set
    End Property

    Public Property Charges() As Decimal
        Get
            Return Me.FCharges
        End Get
        Set(ByVal value As Decimal)
            Me.FCharges = value
        End Set
    End Property

    Public Property Tax() As Decimal
        Get
            Return Me.FTax
        End Get
        Set(ByVal value As Decimal)
            Me.FTax = value
        End Set
    End Property

    Public Property Tax_Type() As String
        Get
            Return Me.FTax_Type
        End Get
        Set(ByVal value As String)
            Me.FTax_Type = value
        End Set
    End Property

    Public Property Exempt_Gst() As String
        Get
            Return Me.FExempt_Gst
        End Get
        Set(ByVal value As String)
            Me.FExempt_Gst = value
        End Set
    End Property

    Public Property Discount_Code() As String
        Get
            Return Me.FDiscount_Code
        End Get
        Set(ByVal value As String)
            Me.FDiscount_Code = value
        End Set
    End Property

    Public Property Other_Chg() As Decimal
        Get
            Return Me.FOther_Chg
        End Get
        Set(ByVal value As Decimal)
            Me.FOther_Chg = value
        End Set
    End Property

    Public Property Discount_Per() As Decimal
        Get
            Return Me.FDiscount_Per
        End Get
        Set(ByVal value As Decimal)
            Me.FDiscount_Per = value
        End Set
    End Property

    Public Property Rounding_Amt() As Decimal
        Get
            Return Me.FRounding_Amt
        End Get
        Set(ByVal value As Decimal)
            Me.FRounding_Amt = value
        End Set
    End Property

End Class
