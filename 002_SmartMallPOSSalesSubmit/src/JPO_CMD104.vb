''' <summary>
''' Builds the command-104 line: the code "104" and then seven customer fields, each preceded by the
''' separator from JPO_CMDBase. The fields are name, IC number, phone, three address lines and a
''' remark. The line has the shape of JPO_CMD103 with IC_No inserted after the name and Remark added
''' at the end, so the two lines differ in field positions from the phone number onward.
''' </summary>
Public Class JPO_CMD104
    Inherits JPO_CMDBase

    Private Const Cmd_Code As String = "104"

    Private FCust_Name As String
    Private FIC_No As String
    Private FPhone_No As String
    Private FAddress_1 As String
    Private FAddress_2 As String
    Private FAddress_3 As String
    Private FRemark As String

    ''' <summary>
    ''' Read at call time, and unset fields come out empty.
    ''' </summary>
    Public ReadOnly Property Result As String
        Get
            Dim tmpResult As New System.Text.StringBuilder
            tmpResult.Append(Cmd_Code)
            tmpResult.Append(Seperator)
            tmpResult.Append(Cust_Name)
            tmpResult.Append(Seperator)
            ' IC_No takes the third position, so Phone_No and the addresses sit one place later
            ' than in JPO_CMD103.
            tmpResult.Append(IC_No)
            tmpResult.Append(Seperator)
            tmpResult.Append(Phone_No)
            tmpResult.Append(Seperator)
            tmpResult.Append(Address_1)
            tmpResult.Append(Seperator)
            tmpResult.Append(Address_2)
            tmpResult.Append(Seperator)
            tmpResult.Append(Address_3)
            tmpResult.Append(Seperator)
            ' Nothing here is truncated or escaped, so a Remark containing the separator would add
            ' extra fields to the line.
            tmpResult.Append(Remark)
            Return tmpResult.ToString
        End Get
    End Property

    Public Property Cust_Name As String
        Get
            Return FCust_Name
        End Get
        Set(ByVal value As String)
            FCust_Name = value
        End Set
    End Property

    Public Property IC_No As String
        Get
            Return FIC_No
        End Get
        Set(ByVal value As String)
            FIC_No = value
        End Set
    End Property

    Public Property Phone_No As String
        Get
            Return FPhone_No
        End Get
        Set(ByVal value As String)
            FPhone_No = value
        End Set
    End Property

    Public Property Address_1 As String
        Get
            Return FAddress_1
        End Get
        Set(ByVal value As String)
            FAddress_1 = value
        End Set
    End Property

    Public Property Address_2 As String
        Get
            Return FAddress_2
        End Get
        Set(ByVal value As String)
            FAddress_2 = value
        End Set
    End Property

    Public Property Address_3 As String
        Get
            Return FAddress_3
        End Get
        Set(ByVal value As String)
            FAddress_3 = value
        End Set
    End Property

    Public Property Remark As String
        Get
            Return FRemark
        End Get
        Set(ByVal value As String)
            FRemark = value
        End Set
    End Property
End Class
