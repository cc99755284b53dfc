''' <summary>
''' Builds the three-field 161 record from a card number and a bonus point value joined by the base
''' separator. For example, Card_No "A123" with Bonus_Point 25.5D gives "161|A123|25.5".
''' </summary>
Public Class JPO_CMD161
    Inherits JPO_CMDBase

    Private Const Cmd_Code As String = "161"
    Private FCard_No As String
    Private FBonus_Point As Decimal

    Public ReadOnly Property Result() As String
        Get
            Dim s As New System.Text.StringBuilder
            s.Append(Cmd_Code)
            s.Append(Me.Seperator)
            ' Unlike in the 131 record, the card number is neither checked nor cut, and Nothing
            ' writes an empty field.
            s.Append(Me.Card_No)
            s.Append(Me.Seperator)
            s.Append(Me.Bonus_Point)
            Return s.ToString
        End Get
    End Property

    Public Property Card_No() As String
        Get
            Return Me.FCard_No
        End Get
        Set(ByVal value As String)
            Me.FCard_No = value
        End Set
    End Property

    Public Property Bonus_Point() As Decimal
        Get
            Return Me.FBonus_Point
        End Get
        Set(ByVal value As Decimal)
            Me.FBonus_Point = value
        End Set
    End Property
End Class
