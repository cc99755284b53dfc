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
            ' Each header name is followed by a comma, including the last one.
            For Each tmpColumn In tmpTable.Columns
                tmpHeaderTexts.Append(String.Format("{0},", tmpColumn.ColumnName))
            Next
            tmpHeaderTexts.AppendLine()
        End If

        ' Each row is built in its own builder so that its trailing comma can be dropped.
        For Each tmpRow In tmpTable.Rows
            tmpRowTexts = New StringBuilder

            For Each tmpColumn In tmpTable.Columns
                If Not IsDBNull(tmpRow(tmpColumn.ColumnName)) Then
                    ' Values use their default ToString and are written without quoting.
                    tmpRowTexts.Append(String.Format("{0},", tmpRow(tmpColumn.ColumnName)))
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
