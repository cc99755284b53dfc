''' <summary>
''' Builds the command-103 line of customer contact details: the code "103" and then name, phone and
''' three address fields, each preceded by the separator from JPO_CMDBase. Fields are written as
''' set, with no truncation and no trailing separator, and Nothing becomes an empty field.
''' </summary>
Public Class JPO_CMD103
    Inherits JPO_CMDBase

    Private Const Cmd_Code As String = "103"

    Private FCust_Name As String
    Private FPhone_No As String
    Private FAddress_1 As String
    Private FAddress_2 As String
    Private FAddress_3 As String

    Public ReadOnly Property Result As String
        Get
            Dim tmpResult As New System.Text.StringBuilder
            tmpResult.Append(Cmd_Code)
            tmpResult.Append(Seperator)
            tmpResult.Append(Cust_Name)
            tmpResult.Append(Seperator)
            ' No field is escaped, so a separator value inside any field would split that field in
            ' the output.
            tmpResult.Append(Phone_no)
            tmpResult.Append(Seperator)
            tmpResult.Append(Address_1)
            tmpResult.Append(Seperator)
            tmpResult.Append(Address_2)
            tmpResult.Append(Seperator)
            ' Address_3 ends the line with no separator after it, so an empty Address_3 leaves the
            ' line ending in a separator.
            tmpResult.Append(Address_3)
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

    Public Property Phone_no As String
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
End Class
