''' <summary>
''' Shared base for the Valmebex records, which join every field with a comma and no quoting.
''' </summary>
Public Class Valmebex_Base
    Protected ReadOnly Property Seperator As String
        Get
            Return ","
        End Get
    End Property
End Class
