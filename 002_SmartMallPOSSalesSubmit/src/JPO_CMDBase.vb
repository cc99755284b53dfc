''' <summary>
''' Supplies the | field separator that the command record builders inherit.
''' </summary>
Public Class JPO_CMDBase
    Protected ReadOnly Property Seperator() As String
        Get
            Return "|"
        End Get
    End Property
End Class
