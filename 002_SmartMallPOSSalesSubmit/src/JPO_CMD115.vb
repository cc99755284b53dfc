''' <summary>
''' Builds the command-115 tax line: the code "115" and then flag, tax code, tax type, exemption and
''' two Decimal amounts, each preceded by the separator from JPO_CMDBase. StringBuilder.Append
''' formats the amounts at the moment Result is read, so their text follows the thread's current
''' culture.
''' </summary>
Public Class JPO_CMD115
    Inherits JPO_CMDBase

    Private Const Cmd_Code As String = "115"

    Private FFlag As String
    Private FTax_code As String
    Private FTax_Type As String
    Private FTax_Exempt As String
    Private FDep_Amount As Decimal
    Private FTax_Amount As Decimal

    Public ReadOnly Property Result As String
        Get
            Dim tmpResult As New System.Text.StringBuilder
            tmpResult.Append(Cmd_Code)
            tmpResult.Append(Seperator)
            ' String fields left as Nothing are written as empty values.
            tmpResult.Append(Flag)
            tmpResult.Append(Seperator)
            tmpResult.Append(Tax_Code)
            tmpResult.Append(Seperator)
            tmpResult.Append(Tax_Type)
            tmpResult.Append(Seperator)
            tmpResult.Append(Tax_Exempt)
            tmpResult.Append(Seperator)
            ' Decimal keeps its scale, so 12.50D is written as "12.50" and an unset amount as "0".
            ' A culture that uses a comma as the decimal mark would write "12,50".
            tmpResult.Append(Dep_Amount)
            tmpResult.Append(Seperator)
            tmpResult.Append(Tax_Amount)
            Return tmpResult.ToString
        End Get
    End Property

    Public Property Flag As String
        Get
            Return FFlag
        End Get
        Set(ByVal value As String)
            FFlag = value
        End Set
    End Property

    Public Property Tax_Code As String
        Get
            Return FTax_code
        End Get
        Set(ByVal value As String)
            FTax_code = value
        End Set
    End Property

    Public Property Tax_Type As String
        Get
            Return FTax_Type
        End Get
        Set(ByVal value As String)
            FTax_Type = value
        End Set
    End Property

    Public Property Tax_Exempt As String
        Get
            Return FTax_Exempt
        End Get
        Set(ByVal value As String)
            FTax_Exempt = value
        End Set
    End Property

    Public Property Dep_Amount As Decimal
        Get
            Return FDep_Amount
        End Get
        Set(ByVal value As Decimal)
            FDep_Amount = value
        End Set
    End Property

    Public Property Tax_Amount As Decimal
        Get
            Return FTax_Amount
        End Get
        Set(ByVal value As Decimal)
            FTax_Amount = value
        End Set
    End Property
End Class
