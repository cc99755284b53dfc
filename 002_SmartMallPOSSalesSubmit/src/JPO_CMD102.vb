''' <summary>
''' Builds the command-102 line of traveller details: the code "102" and then seven fields, each
''' preceded by the separator from JPO_CMDBase. No field is truncated or checked, and a field left
''' as Nothing is written as an empty value. Unlike the other JPO command classes here, Result also
''' ends with a separator after the last field.
''' </summary>
Public Class JPO_CMD102
    Inherits JPO_CMDBase

    Private Const Cmd_Code As String = "102"

    Private FPassport_No As String
    Private FFlight_No As String
    Private FNation_Code As String
    Private FConnect_Flight As String
    Private FPax_Type As String
    Private FSex As String
    Private FAge_Group As String

    ''' <summary>
    ''' Rebuilt on each read from the current fields.
    ''' </summary>
    Public ReadOnly Property Result As String
        Get
            Dim tmpResult As New System.Text.StringBuilder
            tmpResult.Append(Cmd_Code)
            tmpResult.Append(Seperator)
            ' Written in full with no width limit, unlike the truncated fields in JPO_CMD1 and
            ' JPO_CMD101.
            tmpResult.Append(Passport_No)
            tmpResult.Append(Seperator)
            tmpResult.Append(Flight_No)
            tmpResult.Append(Seperator)
            tmpResult.Append(Nation_Code)
            tmpResult.Append(Seperator)
            tmpResult.Append(Connect_Flight)
            tmpResult.Append(Seperator)
            tmpResult.Append(Pax_Type)
            tmpResult.Append(Seperator)
            tmpResult.Append(Sex)
            tmpResult.Append(Seperator)
            ' With every field set, the line splits on the separator into nine parts counting the
            ' code, and the last part is empty because of the final separator.
            tmpResult.Append(Age_Group)
            tmpResult.Append(Seperator)
            Return tmpResult.ToString
        End Get
    End Property

    Public Property Passport_No As String
        Get
            Return FPassport_No
        End Get
        Set(ByVal value As String)
            FPassport_No = value
        End Set
    End Property

    Public Property Flight_No As String
        Get
            Return FFlight_No
        End Get
        Set(ByVal value As String)
            FFlight_No = value
        End Set
    End Property

    Public Property Nation_Code As String
        Get
            Return FNation_Code
        End Get
        Set(ByVal value As String)
            FNation_Code = value
        End Set
    End Property

    Public Property Connect_Flight As String
        Get
            Return FConnect_Flight
        End Get
        Set(ByVal value As String)
            FConnect_Flight = value
        End Set
    End Property

    Public Property Pax_Type As String
        Get
            Return FPax_Type
        End Get
        Set(ByVal value As String)
            FPax_Type = value
        End Set
    End Property

    Public Property Sex As String
        Get
            Return FSex
        End Get
        Set(ByVal value As String)
            FSex = value
        End Set
    End Property

    Public Property Age_Group As String
        Get
            Return FAge_Group
        End Get
        Set(ByVal value As String)
            FAge_Group = value
        End Set
    End Property
End Class
