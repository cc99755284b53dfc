Imports System.Data
Imports System.Reflection
Imports System.Text

Module DataExtensions

    ' Export DataTable into a CSV 
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToCSV(tmpTable As DataTable, showNull As Boolean, withHeader As Boolean) As String

        Dim tmpHeaderTexts As StringBuilder = New StringBuilder, tmpColumn As DataColumn, tmpRowTexts As StringBuilder, tmpRow As DataRow

        ' Get Header Texts 
        If withHeader Then
            ' Each header name is followed by a comma; the last one is then dropped.
            For Each tmpColumn In tmpTable.Columns
                tmpHeaderTexts.Append(String.Format("{0},", tmpColumn.ColumnName))
            Next
            If tmpHeaderTexts.Length > 0 Then tmpHeaderTexts.Length -= 1
            tmpHeaderTexts.AppendLine()
        End If

        ' Each row is built in its own builder so that its trailing comma can be dropped.
        For Each tmpRow In tmpTable.Rows
            tmpRowTexts = New StringBuilder

            For Each tmpColumn In tmpTable.Columns
                If Not IsDBNull(tmpRow(tmpColumn.ColumnName)) Then
                    ' Values use their default ToString and are quoted when they hold a comma, quote or line break.
                    tmpRowTexts.Append(String.Format("{0},", EscapeCsv(tmpRow(tmpColumn.ColumnName).ToString())))
                Else

                    If showNull Then
                        tmpRowTexts.Append("NULL,")
                    Else
                        tmpRowTexts.Append(",")
                    End If

                End If
            Next
            ' This drops the row's last comma. A table with no columns makes Length - 1 negative,
            ' and Substring then throws ArgumentOutOfRangeException.
            tmpHeaderTexts.AppendLine(tmpRowTexts.ToString.Substring(0, tmpRowTexts.Length - 1))
        Next

        Return tmpHeaderTexts.ToString

    End Function

    Private Function EscapeCsv(value As String) As String
        If value.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
            Return """" & value.Replace("""", """""") & """"
        End If
        Return value
    End Function

    ' Export DataSet into an array of CSV 
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToCSV(tmpData As DataSet, showNull As Boolean, withHeader As Boolean) As String()

        ' An upper bound of Count - 1 gives an empty array for a DataSet with no tables. The
        ' results follow the table order.
        Dim result(tmpData.Tables.Count - 1) As String, i As Integer

        For i = 0 To tmpData.Tables.Count - 1
            result(i) = ToCSV(tmpData.Tables(i), showNull, withHeader)
        Next

        Return result

    End Function

End Module
