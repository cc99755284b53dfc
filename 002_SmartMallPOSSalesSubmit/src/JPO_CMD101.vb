''' <summary>
''' Builds the command-101 line: the code "101" and then thirteen fields, each preceded by the
''' separator from JPO_CMDBase. Result reads the properties at call time. It cuts Receipt_No to its
''' last 10 characters and User_ID, SalesMan_Code and Table_No to their first 8, 8 and 10. Those
''' four must not be Nothing when Result is read, because their lengths are tested. Shift_No is
''' exposed as text but stored as an Integer, so it goes through a numeric conversion both ways.
''' </summary>
Public Class JPO_CMD101
    Inherits JPO_CMDBase

    Private Const Cmd_Code As String = "101"

    Private FReceipt_No As String
    Private FShift_No As Integer
    Private FDocumentDate As String
    Private FDocumentTime As String
    Private FUser_ID As String
    Private FManual_Receipt As String
    Private FRefund_Receipt As String
    Private FReason_Code As String
    Private FSalesMan_Code As String
    Private FTable_No As String
    Private FCust_Count As Integer
    Private FTraining As String
    Private FTran_Status As String

    Public ReadOnly Property Result As String
        Get
            Dim tmpResult As New System.Text.StringBuilder
            tmpResult.Append(Cmd_Code)
            tmpResult.Append(Seperator)
            ' Last 10 characters kept: "R00000000042" (12 characters) gives Substring(2, 10) =
            ' "0000000042".
            If Receipt_No.Length > 10 Then
                tmpResult.Append(Receipt_No.Substring(Receipt_No.Length - 10, 10))
            Else
                tmpResult.Append(Receipt_No)
            End If
            tmpResult.Append(Seperator)
            ' Appends the String returned by Shift_No, which is the stored Integer formatted
            ' again, so any leading zeros set earlier are gone here.
            tmpResult.Append(Shift_No)
            tmpResult.Append(Seperator)
            tmpResult.Append(DocumentDate)
            tmpResult.Append(Seperator)
            tmpResult.Append(DocumentTime)
            tmpResult.Append(Seperator)
            If User_ID.Length > 8 Then
                ' First 8 characters kept, so "SUPERVISOR" becomes "SUPERVIS".
                tmpResult.Append(User_ID.Substring(0, 8))
            Else
                tmpResult.Append(User_ID)
            End If
            tmpResult.Append(Seperator)
            tmpResult.Append(Manual_Receipt)
            tmpResult.Append(Seperator)
            tmpResult.Append(Refund_Receipt)
            tmpResult.Append(Seperator)
            tmpResult.Append(Reason_Code)
            tmpResult.Append(Seperator)
            ' First 8 characters kept, so a 12-character code "SM0000000001" is written as
            ' "SM000000".
            If SalesMan_Code.Length > 8 Then
                tmpResult.Append(SalesMan_Code.Substring(0, 8))
            Else
                tmpResult.Append(SalesMan_Code)
            End If
            tmpResult.Append(Seperator)
            ' First 10 characters kept, cutting from the end, unlike Receipt_No above.
            If Table_No.Length > 10 Then
                tmpResult.Append(Table_No.Substring(0, 10))
            Else
                tmpResult.Append(Table_No)
            End If
            tmpResult.Append(Seperator)
            ' An unset count is written as 0.
            tmpResult.Append(Cust_Count)
            tmpResult.Append(Seperator)
            ' Training and Tran_Status, like the other untruncated strings, are written as set,
            ' and Nothing gives an empty field.
            tmpResult.Append(Training)
            tmpResult.Append(Seperator)
            tmpResult.Append(Tran_Status)
            Return tmpResult.ToString
        End Get
    End Property

    Public Property Receipt_No As String
        Get
            Return FReceipt_No
        End Get
        Set(ByVal value As String)
            FReceipt_No = value
        End Set
    End Property

    ''' <summary>
    ''' The setter converts the text to Integer, so "07" is stored as 7 and read back as "7". Text
    ''' that is not a number throws InvalidCastException on assignment.
    ''' </summary>
    Public Property Shift_No As String
        Get
            Return FShift_No
        End Get
        Set(ByVal value As String)
            FShift_No = value
        End Set
    End Property

    Public Property DocumentDate As String
        Get
            Return FDocumentDate
        End Get
        Set(ByVal value As String)
            FDocumentDate = value
        End Set
    End Property

    Public Property DocumentTime As String
        Get
            Return FDocumentTime
        End Get
        Set(ByVal value As String)
            FDocumentTime = value
        End Set
    End Property

    Public Property User_ID As String
        Get
            Return FUser_ID
        End Get
        Set(ByVal value As String)
            FUser_ID = value
        End Set
    End Property

    Public Property Manual_Receipt As String
        Get
            Return FManual_Receipt
        End Get
        Set(ByVal value As String)
            FManual_Receipt = value
        End Set
    End Property

    Public Property Refund_Receipt As String
        Get
            Return FRefund_Receipt
        End Get
        Set(ByVal value As String)
            FRefund_Receipt = value
        End Set
    End Property

    Public Property Reason_Code As String
        Get
            Return FReason_Code
        End Get
        Set(ByVal value As String)
            FReason_Code = value
        End Set
    End Property

    Public Property SalesMan_Code As String
        Get
            Return FSalesMan_Code
        End Get
        Set(ByVal value As String)
            FSalesMan_Code = value
        End Set
    End Property

    Public Property Table_No As String
        Get
            Return FTable_No
        End Get
        Set(ByVal value As String)
            FTable_No = value
        End Set
    End Property

    Public Property Cust_Count As Integer
        Get
            Return FCust_Count
        End Get
        Set(ByVal value As Integer)
            FCust_Count = value
        End Set
    End Property

    Public Property Training As String
        Get
            Return FTraining
        End Get
        Set(ByVal value As String)
            FTraining = value
        End Set
    End Property

    Public Property Tran_Status As String
        Get
            Return FTran_Status
        End Get
        Set(ByVal value As String)
            FTran_Status = value
        End Set
    End Property
End Class
