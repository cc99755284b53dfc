Imports System.Data.SqlClient

''' <summary>
''' The same statement as SmartSQLClientCommand, run on the mall or POS terminal database that
''' SmartMallSQLClient.Instance is connected to at the time.
''' </summary>
Public Class SmartMallSQLClientCommand
    Inherits SmartSQLClientCommand

    Public Sub New(ByVal strSQL As String)
        MyBase.New(strSQL)
    End Sub

    Protected Overrides Function Connection() As SqlConnection
        Return SmartMallSQLClient.Instance.SmartMallSQLClientConnection
    End Function
End Class
