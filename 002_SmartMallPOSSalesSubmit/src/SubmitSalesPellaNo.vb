''' <summary>
''' Copies the day's POS sales into dbo.posmaster, one row per sale, through
''' SmartMallSQLClientCommand. It then records the run in AcMallProcessLog through
''' SmartSQLClientCommand. Each sale_id is replaced whole: an existing row is deleted and inserted
''' again, so rerunning a date refreshes rows rather than duplicating them. The procedure, which
''' CreateProcedure must have installed first, is called with an empty EID. Database and conversion
''' errors are collected in erc2 and returned through eRsc as one entry.
''' </summary>
Public Class SubmitSalesPellaNo
    Inherits SubmitSalesBased
    Public Overrides Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        Dim erc2 As New SmartAccErrMsgList
        Dim cmq As New SmartSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
        cmq.SetParameter("EID", String.Empty)
        cmq.SetParameter("DocumentDate", dtDocumentDate)
        Dim dtq As DataTable = cmq.ExecuteDataTable
        Try
            Dim sbSQL As New System.Text.StringBuilder
            ' The existence check, delete and insert run as one batch per sale. The ELSE branch
            ' deletes and then inserts the same values, so the latest POS figures win.
            sbSQL.AppendLine("IF NOT EXISTS (Select 1 From dbo.posmaster WHERE sale_id = @sale_id#s) BEGIN")
            sbSQL.AppendLine("INSERT INTO dbo.posmaster(sale_id, sale_datetime, sale_status, sub_total, discount_percent, discount_amount, tax_percent, tax_amount, grand_total)")
            sbSQL.AppendLine(" VALUES(@sale_id#s, @sale_datetime#t, @sale_status#s, @sub_total#n, @discount_percent#n ,@discount_amount#n, @tax_percent#n, @tax_amount#n, @grand_total#n)")
            sbSQL.AppendLine("END")
            sbSQL.AppendLine("ELSE BEGIN")
            sbSQL.AppendLine("DELETE dbo.posmaster WHERE sale_id = @sale_id#s ")
            sbSQL.AppendLine("INSERT INTO dbo.posmaster(sale_id, sale_datetime, sale_status, sub_total, discount_percent, discount_amount, tax_percent, tax_amount, grand_total)")
            sbSQL.AppendLine(" VALUES(@sale_id#s, @sale_datetime#t, @sale_status#s, @sub_total#n, @discount_percent#n ,@discount_amount#n, @tax_percent#n, @tax_amount#n, @grand_total#n)")
            sbSQL.AppendLine("END")
            Dim cm2 As New SmartMallSQLClientCommand(sbSQL.ToString)

            For Each row As DataRow In dtq.Rows
                With cm2
                    .SetParameter("sale_id", row("sale_id").ToString)
                    .SetParameter("sale_datetime", Convert.ToDateTime(row("sale_datetime")))
                    .SetParameter("sale_status", row("sale_status").ToString)
                    .SetParameter("sub_total", Convert.ToDouble(row("sub_total")))
                    .SetParameter("discount_percent", Convert.ToDouble(row("discount_percent").ToString))
                    .SetParameter("discount_amount", Convert.ToDouble(row("discount_amount").ToString))
                    .SetParameter("tax_percent", Convert.ToDouble(row("tax_percent").ToString))
                    .SetParameter("tax_amount", Convert.ToDouble(row("tax_amount").ToString))
                    .SetParameter("grand_total", Convert.ToDouble(row("grand_total").ToString))
                    .ExecuteNonQueryCommand(erc2)
                End With
            Next
            Dim sqlb As New System.Text.StringBuilder
            With sqlb
                .AppendLine("IF NOT EXISTS (Select 1 From dbo.AcMallProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN")
                .AppendLine("INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime)")
                .AppendLine(" VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t)")
                .AppendLine("END")
                .AppendLine("ELSE BEGIN")
                .AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t WHERE DocumentDate = @DocumentDate#d ")
                .AppendLine("END")
            End With

            Dim cm As New SmartSQLClientCommand(sqlb.ToString)

            ' The log upsert runs once per sale with identical parameters. With no sales, the log
            ' is left alone.
            For Each row As DataRow In dtq.Rows
                With cm
                    .SetParameter("DocumentDate", dtDocumentDate)
                    .SetParameter("LastProcessDate", Now.Date)
                    .SetParameter("LastProcessTime", Now)
                    .ExecuteNonQueryCommand(erc2)
                End With
            Next
        Catch ex As Exception
            ' ex.ToString keeps the stack trace in the returned message, unlike ex.Message.
            erc2.Add("Unable to export sales." & vbCrLf & ex.ToString)
        End Try
        If erc2.Count > 0 Then
            eRsc.Add(erc2.Text)
        End If
    End Sub
    ''' <summary>
    ''' Only two scripts exist: the SmartPOS folder for one product string and the TouchPOS folder
    ''' for every other value. A batch that throws ends the remaining batches, while errors reported
    ''' into errMsg do not stop the loop.
    ''' </summary>
    Public Overrides Sub CreateProcedure()
        Dim erc As New SmartAccErrMsgList
        Try
            Dim cm = New SmartSQLClientCommand(String.Empty)
            Dim sql As String = String.Empty
            If SmartAccLib.SmartClientEmbeddedDB.Instance.POSProduct = "Smart POS" Then
                sql = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\PellaNo\SmartPOS\pfMallPOSSalesIntegration.sql"
            Else
                sql = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\PellaNo\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If

            If System.IO.File.Exists(sql) Then
                Dim execSQL() As String
                Dim regx As New System.Text.RegularExpressions.Regex("^GO", System.Text.RegularExpressions.RegexOptions.Multiline Or System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                execSQL = regx.Split(System.IO.File.ReadAllText(sql))
                Dim errMsg As New SmartAccErrMsgList
                For Each sqlStmt As String In execSQL
                    cm.SQL = sqlStmt
                    Try
                        cm.ExecuteNonQueryCommand(errMsg)
                    Catch ex As Exception
                        Exit For
                    End Try
                Next
                If errMsg.Count > 0 Then MessageBox.Show(errMsg.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            erc.Add(ex.ToString)
            MessageBox.Show(erc.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
