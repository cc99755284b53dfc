''' <summary>
''' Builds the END line: message count, then control reference, for example "END,1,CR1". An unset
''' count writes "0".
''' </summary>
Public Class Valmebex05_END
    Inherits Valmebex_Base


    Private Const Cmd_Code As String = "END"

    Private FMessageCount As Integer
    Private FControlReference As String

    Public ReadOnly Property Result As String
        Get
            Dim tmpResult As New System.Text.StringBuilder
            tmpResult.Append(Cmd_Code)
            tmpResult.Append(Seperator)
            ' An unset count is the Integer default, 0. A negative count is written with its sign.
            tmpResult.Append(FMessageCount)
            tmpResult.Append(Seperator)
            ' An unset ControlReference appends nothing, so the line ends with the separator.
            tmpResult.Append(FControlReference)
            Return tmpResult.ToString
        End Get
    End Property

    Public Property MessageCount As Integer
        Get
            Return FMessageCount
        End Get
        Set(value As Integer)
            ' The setter accepts any Integer without checking it. The value reaches Result
            ' unchanged.
            FMessageCount = value
        End Set
    End Property

    Public Property ControlReference As String
        Get
            Return FControlReference
        End Get
        Set(value As String)
            FControlReference = value
        End Set
    End Property
End Class
