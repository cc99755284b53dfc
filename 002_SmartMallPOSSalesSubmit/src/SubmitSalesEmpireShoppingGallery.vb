''' <summary>
''' Copies one day's sales from the POS database into the mall's posmaster table. StartProcess runs
''' pfMallPOSSalesIntegration on the POS database, sends each returned row through
''' SmartMallSQLClientCommand to the database SmartMallSQLClient.Instance is connected to, then
''' records the run in AcMallProcessLog on the POS database. SQL errors and any exception in that
''' work are gathered and passed to the caller's eRsc as one entry. CreateProcedure installs the
''' procedure from a script chosen by POS product and must have run before StartProcess.
''' </summary>
Public Class SubmitSalesEmpireShoppingGallery
    Inherits SubmitSalesBased

    Public Overrides Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        Dim errList As New SmartAccErrMsgList
        Dim cmd As New SmartSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
        cmd.SetParameter("EID", String.Empty)
        cmd.SetParameter("DocumentDate", dtDocumentDate)
        Dim exportSales As DataTable = cmd.ExecuteDataTable()

        Try
            Dim sbSQL As New Text.StringBuilder

            ' Upsert by sale_id: an existing sale is deleted and inserted again, so resubmitting a
            ' day replaces each sale's values instead of adding duplicates.
            sbSQL.AppendLine("IF NOT EXISTS (Select 1 From dbo.posmaster WHERE sale_id = @sale_id#s) BEGIN")
            sbSQL.AppendLine("INSERT INTO dbo.posmaster(sale_id, sale_datetime, sale_status, sub_total, discount_percent, discount_amount, tax_percent, tax_amount, grand_total)")
            sbSQL.AppendLine(" VALUES(@sale_id#s, @sale_datetime#t, @sale_status#s, @sub_total#n, @discount_percent#n ,@discount_amount#n, @tax_percent#n, @tax_amount#n, @grand_total#n)")
            sbSQL.AppendLine("END")
            sbSQL.AppendLine("ELSE BEGIN")
            sbSQL.AppendLine("DELETE dbo.posmaster WHERE sale_id = @sale_id#s ")
            sbSQL.AppendLine("INSERT INTO dbo.posmaster(sale_id, sale_datetime, sale_status, sub_total, discount_percent, discount_amount, tax_percent, tax_amount, grand_total)")
            sbSQL.AppendLine(" VALUES(@sale_id#s, @sale_datetime#t, @sale_status#s, @sub_total#n, @discount_percent#n ,@discount_amount#n, @tax_percent#n, @tax_amount#n, @grand_total#n)")
            sbSQL.AppendLine("END")

            Dim dr As DataRow
            ' Runs on the database SmartMallSQLClient.Instance is connected to, not the POS
            ' database the sales came from.
            Dim mallCmd As New SmartMallSQLClientCommand(sbSQL.ToString)
            With mallCmd
                ' One command object serves every row: SetParameter overwrites each value, every
                ' ExecuteNonQueryCommand builds a fresh SqlCommand, and each @name used twice in
                ' the text maps to one parameter.
                For Each dr In exportSales.Rows
                    .SetParameter("sale_id", dr.Item("sale_id").ToString)
                    ' The #t and #n marks make sale_datetime a DateTime and the amounts Float
                    ' parameters, hence the conversions to DateTime and Double.
                    .SetParameter("sale_datetime", Convert.ToDateTime(dr.Item("sale_datetime")))
                    .SetParameter("sale_status", dr.Item("sale_status").ToString)
                    .SetParameter("sub_total", Convert.ToDouble(dr.Item("sub_total")))
                    .SetParameter("discount_percent", Convert.ToDouble(dr.Item("discount_percent").ToString))
                    .SetParameter("discount_amount", Convert.ToDouble(dr.Item("discount_amount").ToString))
                    .SetParameter("tax_percent", Convert.ToDouble(dr.Item("tax_percent").ToString))
                    .SetParameter("tax_amount", Convert.ToDouble(dr.Item("tax_amount").ToString))
                    .SetParameter("grand_total", Convert.ToDouble(dr.Item("grand_total").ToString))
                    ' A SQL error on one row is added to errList and the loop continues with the
                    ' next row.
                    .ExecuteNonQueryCommand(errList)
                Next dr
            End With


            Dim updProcessLogSQL As New Text.StringBuilder
            With updProcessLogSQL
                .AppendLine("IF NOT EXISTS (Select 1 From dbo.AcMallProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN")
                .AppendLine("INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime)")
                .AppendLine(" VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t)")
                .AppendLine("END")
                .AppendLine("ELSE BEGIN")
                .AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t WHERE DocumentDate = @DocumentDate#d ")
                .AppendLine("END")
            End With

            Dim updateLogCmd As New SmartSQLClientCommand(updProcessLogSQL.ToString)
            ' The log upsert runs once per sales row with the same values; with no rows, no log
            ' entry is written.
            For Each logRow As DataRow In exportSales.Rows
                With updateLogCmd
                    .SetParameter("DocumentDate", dtDocumentDate)
                    .SetParameter("LastProcessDate", Now.Date)
                    .SetParameter("LastProcessTime", Now)
                    .ExecuteNonQueryCommand(errList)
                End With
            Next
        Catch ex As Exception
            ' Full exception text, stack included, unlike the message-only text used elsewhere.
            errList.Add("Unable to export sales." + vbCrLf + ex.ToString)
        End Try


        If errList.Count > 0 Then
            eRsc.Add(errList.Text)
        End If

    End Sub

    Public Overrides Sub CreateProcedure()
        Dim errList As New SmartAccErrMsgList
        Try
            Dim sqlComm As New SmartSQLClientCommand(String.Empty)
            Dim scriptName As String = String.Empty

            ' Smart POS picks the SmartPOS script; every other product name uses the TouchPOS one.
            If SmartClientEmbeddedDB.Instance().POSProduct = "Smart POS" Then
                scriptName = IO.Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\EmpireShoppingGallery\SmartPOS\pfMallPOSSalesIntegration.sql"
            Else
                scriptName = IO.Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\EmpireShoppingGallery\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If
            Dim isSqlError As Boolean
            If IO.File.Exists(scriptName) Then
                ' GO lines split the script into batches, because GO is not a statement SQL Server
                ' accepts.
                Dim regSplitter As New System.Text.RegularExpressions.Regex("^GO", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Multiline)
                Dim arrSQL() As String = regSplitter.Split(IO.File.ReadAllText(scriptName))
                Dim errListTrans As New SmartAccErrMsgList
                For Each s As String In arrSQL
                    sqlComm.SQL = s
                    Try
                        ' Errors go into errListTrans and the next batch still runs; a missing
                        ' script runs nothing and shows no message.
                        sqlComm.ExecuteNonQueryCommand(errListTrans)
                    Catch ex As Exception
                        isSqlError = True
                        Exit For

                    End Try
                Next
                If errListTrans.Count > 0 Then MessageBox.Show(errListTrans.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If


        Catch ex As Exception
            errList.Add(ex.ToString)
            MessageBox.Show(errList.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
