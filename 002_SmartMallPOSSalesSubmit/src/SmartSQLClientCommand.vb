Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

''' <summary>
''' One statement run on the POS database, through the connection of SmartSQLClient.Instance.
''' The text marks each value as @Name#s (string), @Name#d (date), @Name#t (date and time) or
''' @Name#n (number); each mark becomes the typed parameter @Name, whose value SetParameter gives.
''' </summary>
Public Class SmartSQLClientCommand
    Private Shared ReadOnly FPlaceholder As New Regex("@(\w+)#([sdtn])\b")
    Private ReadOnly FValues As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

    Public Property SQL As String

    Public Sub New(ByVal strSQL As String)
        SQL = strSQL
    End Sub

    Protected Overridable Function Connection() As SqlConnection
        Return SmartSQLClient.Instance.SmartSQLClientConnection
    End Function

    ''' <summary>
    ''' The name comes without @ and type mark. Setting it again replaces the value.
    ''' </summary>
    Public Sub SetParameter(ByVal strName As String, ByVal value As Object)
        FValues(strName) = value
    End Sub

    Friend Function BuildCommand() As SqlCommand
        Dim cmd As New SqlCommand With {.Connection = Connection(), .CommandTimeout = 6000}
        For Each m As Match In FPlaceholder.Matches(SQL)
            Dim strName As String = "@" & m.Groups(1).Value
            If cmd.Parameters.Contains(strName) Then Continue For
            Dim value As Object = Nothing
            FValues.TryGetValue(m.Groups(1).Value, value)
            Select Case m.Groups(2).Value
                Case "s" : cmd.Parameters.Add(strName, SqlDbType.NVarChar, -1)
                Case "d" : cmd.Parameters.Add(strName, SqlDbType.Date)
                Case "t" : cmd.Parameters.Add(strName, SqlDbType.DateTime)
                Case "n" : cmd.Parameters.Add(strName, SqlDbType.Float)
            End Select
            cmd.Parameters(strName).Value = If(value, DBNull.Value)
        Next
        cmd.CommandText = FPlaceholder.Replace(SQL, "@$1")
        Return cmd
    End Function

    Public Function ExecuteDataTable() As DataTable
        Dim dt As New DataTable
        Using cmd As SqlCommand = BuildCommand(), da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    Public Function ExecuteDataSet(ByVal ds As DataSet, ByVal strTableName As String) As DataSet
        Using cmd As SqlCommand = BuildCommand(), da As New SqlDataAdapter(cmd)
            da.Fill(ds, strTableName)
        End Using
        Return ds
    End Function

    ''' <summary>
    ''' With a list, an error is added to it; without one, it is thrown. A blank statement (the
    ''' text after a script's last GO) runs nothing.
    ''' </summary>
    Public Sub ExecuteNonQueryCommand(Optional ByVal errList As SmartAccErrMsgList = Nothing)
        If String.IsNullOrWhiteSpace(SQL) Then Return
        Try
            Using cmd As SqlCommand = BuildCommand()
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception When errList IsNot Nothing
            errList.Add(ex.ToString)
        End Try
    End Sub
End Class
