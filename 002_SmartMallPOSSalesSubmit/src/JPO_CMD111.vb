''' <summary>
''' Builds the command 111 item line. Five text fields are cut from the front to fixed widths, and
''' the rest are written in full.
''' </summary>
Public Class JPO_CMD111
    Inherits JPO_CMDBase

    Private Const Cmd_Code As String = "111"

    Private FItem_Code As String
    Private FItem_Qty As Decimal
    Private FOrg_Price As Decimal
    Private FNew_Price As Decimal
    Private FItem_Flag As String
    Private FTax_Code As String
    Private FDiscount_Code As String
    Private FDiscount_Amt As Decimal
    Private FItem_Dept As String
    Private FItem_Catg As String
    Private FLabel_Keys As String
    Private FItem_Comm As String
    Private FItem_NSales As Decimal
    Private FDiscount_By As Decimal
    Private FDiscount_Sign As String
    Private FItem_STax As String
    Private FPLU_Code As String

    ''' <summary>
    ''' Item_Code, Tax_Code, Discount_Code, Item_Dept and Item_Catg must not be Nothing, because
    ''' their Length is read. Other unset strings append as empty.
    ''' </summary>
    Public ReadOnly Property Result As String
        Get
            ' Result rebuilds the line from the current property values on every read, so a change
            ' made between two reads shows up in the second one.
            Dim tmpResult As New System.Text.StringBuilder
            tmpResult.Append(Cmd_Code)
            ' Every field boundary uses Seperator from JPO_CMDBase, so the 18 fields, from
            ' Cmd_Code through PLU_Code, are joined by 17 separators.
            tmpResult.Append(Seperator)
            ' Item_Code keeps its first 16 characters.
            If Item_Code.Length > 16 Then
                ' A longer code such as "ABCDEFGHIJKLMNOPQR" (18 characters) is written as
                ' "ABCDEFGHIJKLMNOP". A code of exactly 16 characters takes the Else branch
                ' unchanged.
                tmpResult.Append(Item_Code.Substring(0, 16))
            Else
                tmpResult.Append(Item_Code)
            End If
            tmpResult.Append(Seperator)
            ' Decimal fields are written with Decimal.ToString under the current culture and keep
            ' their stored scale. For example, 2.50D is written "2.50", but a culture with a comma
            ' decimal separator writes "2,50".
            tmpResult.Append(Item_Qty)
            tmpResult.Append(Seperator)
            ' Org_Price and New_Price are written side by side with no check between them. An
            ' unset Decimal writes "0".
            tmpResult.Append(Org_Price)
            tmpResult.Append(Seperator)
            tmpResult.Append(New_Price)
            tmpResult.Append(Seperator)
            ' Item_Flag is written uncut at any length. If it is Nothing, nothing is appended, so
            ' two separators end up next to each other.
            tmpResult.Append(Item_Flag)
            tmpResult.Append(Seperator)
            ' Tax_Code keeps its first 4 characters.
            If Tax_Code.Length > 4 Then
                ' For example, "VAT10" is written as "VAT1".
                tmpResult.Append(Tax_Code.Substring(0, 4))
            Else
                tmpResult.Append(Tax_Code)
            End If
            tmpResult.Append(Seperator)
            ' Discount_Code keeps its first 2 characters, so "ABC" becomes "AB".
            If Discount_Code.Length > 2 Then
                tmpResult.Append(Discount_Code.Substring(0, 2))
            Else
                tmpResult.Append(Discount_Code)
            End If
            tmpResult.Append(Seperator)
            ' Discount_Amt is written as given, with no check against Discount_Code or the prices.
            tmpResult.Append(Discount_Amt)
            tmpResult.Append(Seperator)
            ' Item_Dept and Item_Catg each keep their first 8 characters.
            If Item_Dept.Length > 8 Then
                ' A value of exactly 8 characters is not longer than 8, so it passes through
                ' unchanged.
                tmpResult.Append(Item_Dept.Substring(0, 8))
            Else
                tmpResult.Append(Item_Dept)
            End If
            tmpResult.Append(Seperator)
            If Item_Catg.Length > 8 Then
                tmpResult.Append(Item_Catg.Substring(0, 8))
            Else
                tmpResult.Append(Item_Catg)
            End If
            tmpResult.Append(Seperator)
            ' Label_Keys and Item_Comm are written in full. If either contains the separator text,
            ' a reader that splits the line on it will see extra fields.
            tmpResult.Append(Label_Keys)
            tmpResult.Append(Seperator)
            tmpResult.Append(Item_Comm)
            tmpResult.Append(Seperator)
            ' Item_NSales and Discount_By follow the same Decimal formatting as the other amount
            ' fields.
            tmpResult.Append(Item_NSales)
            tmpResult.Append(Seperator)
            tmpResult.Append(Discount_By)
            tmpResult.Append(Seperator)
            ' Discount_Sign is written as the caller set it. Nothing checks that it agrees with
            ' Discount_By.
            tmpResult.Append(Discount_Sign)
            tmpResult.Append(Seperator)
            tmpResult.Append(Item_STax)
            tmpResult.Append(Seperator)
            ' The backing field is read directly and holds the same value PLU_Code returns. It
            ' ends the line with no trailing separator.
            tmpResult.Append(FPLU_Code)
            Return tmpResult.ToString
        End Get
    End Property

    ''' <summary>
    ''' The setter stores the full string. The 16-character cut happens only inside Result, so this
    ''' getter still returns the uncut value.
    ''' </summary>
    Public Property Item_Code As String
        Get
            Return FItem_Code
        End Get
        Set(ByVal value As String)
            FItem_Code = value
        End Set
    End Property

    Public Property Item_Qty As Decimal
        Get
            Return FItem_Qty
        End Get
        Set(ByVal value As Decimal)
            FItem_Qty = value
        End Set
    End Property

    Public Property Org_Price As Decimal
        Get
            Return FOrg_Price
        End Get
        Set(ByVal value As Decimal)
            FOrg_Price = value
        End Set
    End Property

    Public Property New_Price As Decimal
        Get
            Return FNew_Price
        End Get
        Set(ByVal value As Decimal)
            FNew_Price = value
        End Set
    End Property

    Public Property Item_Flag As String
        Get
            Return FItem_Flag
        End Get
        Set(ByVal value As String)
            FItem_Flag = value
        End Set
    End Property

    ''' <summary>
    ''' The value is stored uncut, and Result writes only its first 4 characters. Leaving it Nothing
    ''' makes Result throw when it reads Length.
    ''' </summary>
    Public Property Tax_Code As String
        Get
            Return FTax_Code
        End Get
        Set(ByVal value As String)
            FTax_Code = value
        End Set
    End Property

    ''' <summary>
    ''' The value is stored uncut, and Result writes only its first 2 characters. Leaving it Nothing
    ''' makes Result throw when it reads Length.
    ''' </summary>
    Public Property Discount_Code As String
        Get
            Return FDiscount_Code
        End Get
        Set(ByVal value As String)
            FDiscount_Code = value
        End Set
    End Property

    Public Property Discount_Amt As Decimal
        Get
            Return FDiscount_Amt
        End Get
        Set(ByVal value As Decimal)
            FDiscount_Amt = value
        End Set
    End Property

    ''' <summary>
    ''' The value is stored uncut, and Result cuts it to 8 characters. It must be set before Result
    ''' is read.
    ''' </summary>
    Public Property Item_Dept As String
        Get
            Return FItem_Dept
        End Get
        Set(ByVal value As String)
            FItem_Dept = value
        End Set
    End Property

    ''' <summary>
    ''' As with Item_Dept, Result keeps the first 8 characters and reads Length, so the value must
    ''' be set before Result is read.
    ''' </summary>
    Public Property Item_Catg As String
        Get
            Return FItem_Catg
        End Get
        Set(ByVal value As String)
            FItem_Catg = value
        End Set
    End Property

    Public Property Label_Keys As String
        Get
            Return FLabel_Keys
        End Get
        Set(ByVal value As String)
            FLabel_Keys = value
        End Set
    End Property

    Public Property Item_Comm As String
        Get
            Return FItem_Comm
        End Get
        Set(ByVal value As String)
            FItem_Comm = value
        End Set
    End Property

    Public Property Item_NSales As Decimal
        Get
            Return FItem_NSales
        End Get
        Set(ByVal value As Decimal)
            FItem_NSales = value
        End Set
    End Property

    Public Property Discount_By As Decimal
        Get
            Return FDiscount_By
        End Get
        Set(ByVal value As Decimal)
            FDiscount_By = value
        End Set
    End Property

    Public Property Discount_Sign As String
        Get
            Return FDiscount_Sign
        End Get
        Set(ByVal value As String)
            FDiscount_Sign = value
        End Set
    End Property

    Public Property Item_STax As String
        Get
            Return FItem_STax
        End Get
        Set(ByVal value As String)
            FItem_STax = value
        End Set
    End Property

    ''' <summary>
    ''' There is no length limit here. Whatever is set is written whole as the last field.
    ''' </summary>
    Public Property PLU_Code As String
        Get
            Return FPLU_Code
        End Get
        Set(ByVal value As String)
            FPLU_Code = value
        End Set
    End Property
End Class
