''' <summary>
''' Builds the command-1 line of a JPO record: the code "1" and then nine fields, each preceded by
''' the separator inherited from JPO_CMDBase. Result is rebuilt from the current property values on
''' every read, so all properties should be set first. POS_No, Receipt_No and User_ID are cut to
''' fixed widths as they are written. GetProperty joins Tenant_No and POS_No without truncation.
''' </summary>
Public Class JPO_CMD1
    Inherits JPO_CMDBase

    ''' <summary>
    ''' Fixed first field of Result, so every JPO_CMD1 line starts with it.
    ''' </summary>
    Private Const Cmd_Code As String = "1"

    Private FFile_Stat As String
    Private FTenant_No As String
    Private FPOS_No As String
    Private FReceipt_No As String
    Private FTran_File_No As Integer
    Private FCreateDate As String
    Private FCreateTime As String
    Private FUser_ID As String
    Private FSale_Date As String

    Public ReadOnly Property Result As String
        Get
            Dim tmpResult As New System.Text.StringBuilder
            tmpResult.Append(Cmd_Code)
            tmpResult.Append(Seperator)
            tmpResult.Append(File_Stat)
            tmpResult.Append(Seperator)
            tmpResult.Append(Tenant_No)
            tmpResult.Append(Seperator)
            ' Keeps the first 6 characters. Reading Result throws if POS_No, Receipt_No or User_ID
            ' is Nothing, because .Length is called on each.
            If POS_No.Length > 6 Then
                tmpResult.Append(POS_No.Substring(0, 6))
            Else
                tmpResult.Append(POS_No)
            End If
            tmpResult.Append(Seperator)
            ' Keeps the last 10 characters, not the first: a 15-character receipt
            ' "ABC000123456789" gives Substring(5, 10) = "0123456789".
            If Receipt_No.Length > 10 Then
                tmpResult.Append(Receipt_No.Substring(Receipt_No.Length - 10, 10))
            Else
                tmpResult.Append(Receipt_No)
            End If
            tmpResult.Append(Seperator)
            ' An unset Tran_File_No is written as 0. String fields left as Nothing add nothing
            ' between their separators.
            tmpResult.Append(Tran_File_No)
            tmpResult.Append(Seperator)
            tmpResult.Append(CreateDate)
            tmpResult.Append(Seperator)
            tmpResult.Append(CreateTime)
            tmpResult.Append(Seperator)
            ' Keeps the first 8 characters, so "CASHIER001" becomes "CASHIER0".
            If User_ID.Length > 8 Then
                tmpResult.Append(User_ID.Substring(0, 8))
            Else
                tmpResult.Append(User_ID)
            End If
            tmpResult.Append(Seperator)
            tmpResult.Append(Sale_Date)
            Return tmpResult.ToString
        End Get
    End Property

    Public Property File_Stat As String
        Get
            Return FFile_Stat
        End Get
        Set(ByVal value As String)
            FFile_Stat = value
        End Set
    End Property

    Public Property Tenant_No As String
        Get
            Return FTenant_No
        End Get
        Set(ByVal value As String)
            FTenant_No = value
        End Set
    End Property

    Public Property POS_No As String
        Get
            Return FPOS_No
        End Get
        Set(ByVal value As String)
            FPOS_No = value
        End Set
    End Property

    Public Property Receipt_No As String
        Get
            Return FReceipt_No
        End Get
        Set(ByVal value As String)
            FReceipt_No = value
        End Set
    End Property

    Public Property Tran_File_No As Integer
        Get
            Return FTran_File_No
        End Get
        Set(ByVal value As Integer)
            FTran_File_No = value
        End Set
    End Property

    Public Property CreateDate As String
        Get
            Return FCreateDate
        End Get
        Set(ByVal value As String)
            FCreateDate = value
        End Set
    End Property

    Public Property CreateTime As String
        Get
            Return FCreateTime
        End Get
        Set(ByVal value As String)
            FCreateTime = value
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

    Public Property Sale_Date As String
        Get
            Return FSale_Date
        End Get
        Set(ByVal value As String)
            FSale_Date = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike Result, neither value is truncated and no command code is prefixed, so a 7-character
    ''' POS_No appears here in full but as 6 characters in Result.
    ''' </summary>
    Public Function GetProperty() As String
        Dim tmpResult As New System.Text.StringBuilder
        tmpResult.Append(Tenant_No)
        tmpResult.Append(Seperator)
        tmpResult.Append(POS_No)
        Return tmpResult.ToString
    End Function

End Class
