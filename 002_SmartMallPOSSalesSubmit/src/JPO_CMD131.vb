''' <summary>
''' Builds the pipe-delimited record for command code 131 from five strings and three Decimals.
''' Result cuts each string to a fixed maximum width before writing it, while the Decimals are
''' written in full. Every String property must be set before Result is read.
''' </summary>
Public Class JPO_CMD131
    Inherits JPO_CMDBase

    Private Const Cmd_Code As String = "131"

    Private FType As String
    Private FPayment_Name As String
    Private FCurr_Code As String
    Private FBuy_Rate As Decimal
    Private FAmount As Decimal
    Private FRemarks_1 As String
    Private FRemark_2 As String
    Private FBase_Amt As Decimal

    Public ReadOnly Property Result() As String
        Get
            Dim s As New System.Text.StringBuilder
            s.Append(Cmd_Code)
            s.Append(Me.Seperator)
            ' Each string is read through .Length, so a value left as Nothing throws
            ' NullReferenceException here, while an empty string passes and yields an empty field.
            ' Type keeps only its first character, so "CASH" becomes "C".
            If Me.Type.Length > 1 Then
                s.Append(Me.Type.Substring(0, 1))
            Else
                s.Append(Me.Type)

            End If

            s.Append(Me.Seperator)
            ' Cut to 8 characters, so "MASTERCARD" (10) becomes "MASTERCA". A name of exactly 8
            ' characters takes the Else branch and is written whole.
            If Me.Payment_Name.Length > 8 Then
                s.Append(Me.Payment_Name.Substring(0, 8))
            Else
                s.Append(Me.Payment_Name)

            End If
            s.Append(Me.Seperator)
            ' Cut to 4 characters, so a three-letter code passes unchanged.
            If Me.Curr_Code.Length > 4 Then
                s.Append(Me.Curr_Code.Substring(0, 4))
            Else
                s.Append(Me.Curr_Code)

            End If

            s.Append(Me.Seperator)
            ' Rate and amount are neither cut nor rounded; they print with their Decimal scale
            ' under the current culture.
            s.Append(Me.Buy_Rate)
            s.Append(Me.Seperator)
            s.Append(Me.Amount)
            s.Append(Me.Seperator)
            ' Both remark fields share a 24-character limit, and longer text loses its end rather
            ' than wrapping.
            If Me.Remarks_1.Length > 24 Then
                s.Append(Me.Remarks_1.Substring(0, 24))
            Else
                s.Append(Me.Remarks_1)

            End If
            s.Append(Me.Seperator)
            If Me.Remark_2.Length > 24 Then
                s.Append(Me.Remark_2.Substring(0, 24))
            Else
                s.Append(Me.Remark_2)

            End If
            s.Append(Me.Seperator)
            ' Last of the nine fields, so no separator follows it.
            s.Append(Me.Base_Amt)
            Return s.ToString
        End Get
    End Property


    Public Property Type() As String
        Get
            Return Me.FType
        End Get
        Set(ByVal value As String)
            Me.FType = value
        End Set
    End Property

    Public Property Payment_Name() As String
        Get
            Return Me.FPayment_Name
        End Get
        Set(ByVal value As String)
            Me.FPayment_Name = value
        End Set
    End Property

    Public Property Curr_Code() As String
        Get
            Return Me.FCurr_Code
        End Get
        Set(ByVal value As String)
            Me.FCurr_Code = value
        End Set
    End Property

    Public Property Buy_Rate() As Decimal
        Get
            Return Me.FBuy_Rate
        End Get
        Set(ByVal value As Decimal)
            Me.FBuy_Rate = value
        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Return Me.FAmount
        End Get
        Set(ByVal value As Decimal)
            Me.FAmount = value
        End Set
    End Property

    Public Property Remarks_1() As String
        Get
            Return Me.FRemarks_1
        End Get
        Set(ByVal value As String)
            Me.FRemarks_1 = value
        End Set
    End Property

    Public Property Remark_2() As String
        Get
            Return Me.FRemark_2
        End Get
        Set(ByVal value As String)
            Me.FRemark_2 = value
        End Set
    End Property

    Public Property Base_Amt() As Decimal
        Get
            Return Me.FBase_Amt
        End Get
        Set(ByVal value As Decimal)
            Me.FBase_Amt = value
        End Set
    End Property
End Class
