''' <summary>
''' Builds the TRL line: record count, then report number, for example "TRL,5,SR1". An unset count
''' writes "0".
''' </summary>
Public Class Valmebex04_TRL
    Inherits Valmebex_Base

    Private Const Cmd_Code As String = "TRL"

    Private FRecordCount As Integer
    Private FSalesReportNumber As String

    Public ReadOnly Property Result As String
        Get
            Dim tmpResult As New System.Text.StringBuilder
            tmpResult.Append(Cmd_Code)
            tmpResult.Append(Seperator)
            ' An Integer is appended as its decimal digits, and a negative count keeps its minus
            ' sign.
            tmpResult.Append(FRecordCount)
            tmpResult.Append(Seperator)
            ' An unset SalesReportNumber appends nothing, so the line ends with the separator.
            tmpResult.Append(FSalesReportNumber)
            Return tmpResult.ToString
        End Get
    End Property

    Public Property RecordCount As Integer
        Get
            Return FRecordCount
        End Get
        Set(value As Integer)
            ' No range check is made. Any Integer, including a negative one, goes straight into
            ' Result.
            FRecordCount = value
        End Set
    End Property

    Public Property SalesReportNumber As String
        Get
            Return FSalesReportNumber
        End Get
        Set(value As String)
            FSalesReportNumber = value
        End Set
    End Property


End Class
