''' <summary>
''' Writes the day's POS sales for the tenant as a CSV-formatted .txt file whose name ends in a
''' sequence letter, so one date can be exported several times under different names. The letter
''' comes from AcMallFileSequence, looked up with the date's PrintCount in AcMallProcessLog plus
''' one. StartProcess reads it before writing and advances PrintCount after, so the next export uses
''' the next entry. CreateProcedure must first have installed dbo.pfMallPOSSalesIntegration from the
''' script folder. Export and logging errors are gathered and returned through eRsc as one entry.
''' </summary>
Public Class SubmitSalesParadigmMall
    Inherits SubmitSalesBased
    Public Overrides Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        Dim erc2 As New SmartAccErrMsgList
        Dim cm As New SmartSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
        cm.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMallParadigmMall.TenantID)
        cm.SetParameter("DocumentDate", dtDocumentDate)
        Dim dtq As DataTable = cm.ExecuteDataTable
        ' The File Sequence
        Dim sFilePath As String = SmartAccLib.SmartClientEmbeddedDB.Instance.MyMallParadigmMall.FileExportDirectory
        Dim BReset As Boolean

        Dim sbSql As New System.Text.StringBuilder
        sbSql.AppendLine("Select Top 1 IsNull(fs.Alphabet,'') as Alphabet, IsNull(pl.PrintCount,1) as PrintCount from AcMallProcessLog pl ")
        sbSql.AppendLine("Left Join AcMallFileSequence fs on fs.Number=IsNull(pl.PrintCount,1)+1 ")
        sbSql.AppendLine("WHERE DocumentDate=@DocumentDate#d")
        ' The same command is reused for the sequence query, with DocumentDate set again. A date
        ' with no log row returns no rows.
        cm.SQL = sbSql.ToString
        cm.SetParameter("DocumentDate", dtDocumentDate)
        Dim dtbFileSeq As DataTable
        Dim strFileSequence As String
        Dim drFileSeq As DataRow
        dtbFileSeq = cm.ExecuteDataTable
        ' No log row means the date was never exported, so the first name uses A.
        If dtbFileSeq.Rows.Count = 0 Then
            strFileSequence = "A"
        Else
            drFileSeq = dtbFileSeq.Rows(0)
            ' PrintCount counts earlier exports. Below 26 the name takes the Alphabet stored for
            ' Number PrintCount+1, so PrintCount 3 reads Number 4. If no such row exists, IsNull
            ' yields an empty string and the name ends in a bare underscore.
            If drFileSeq("PrintCount") < 26 Then
                strFileSequence = drFileSeq("Alphabet").ToString
            Else

                ' At 26 or more the user is warned and the name falls back to A. BReset then makes
                ' the log step set PrintCount back to 1, and the date's A file is overwritten.
                MessageBox.Show("Maximum File Sequence ""Z"" Reached for Date " & _
                                dtDocumentDate.ToString("dd-MM-yyyy") & "!" & vbCrLf & _
                                "File Sequence Will Be Reset to ""A"" !", _
                                "File Sequence Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                BReset = True
                strFileSequence = "A"
            End If

        End If


        With SmartClientEmbeddedDB.Instance.MyMallParadigmMall
            ' Directory C:\Out, tenant T01 and letter A give C:\Out\T01_yyyyMMdd_A.txt. The
            ' backslash is added only when missing.
            If sFilePath.EndsWith("\") Then
                sFilePath += String.Format("{0}_{1}_{2}.txt", .TenantID,
                                               dtDocumentDate.ToString("yyyyMMdd"), strFileSequence)
            Else
                sFilePath += "\" & String.Format("{0}_{1}_{2}.txt", .TenantID,
                                               dtDocumentDate.ToString("yyyyMMdd"), strFileSequence)
            End If

        End With

        Try
            ' A write failure jumps to the Catch, so the log is left untouched and the next run
            ' picks the same letter.
            My.Computer.FileSystem.WriteAllText(sFilePath, DataExtensions.ToCSV(dtq, False, False), False)

            Dim sbLogSQL As New System.Text.StringBuilder
            With sbLogSQL
                .AppendLine("IF NOT EXISTS (Select 1 From dbo.AcMallProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN")
                .AppendLine("INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime, PrintCount)")
                .AppendLine(" VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t, 1)")
                .AppendLine("END")
                .AppendLine("ELSE BEGIN")
                ' The insert starts PrintCount at 1. An update either resets it to 1 or adds 1,
                ' treating a null count as 1.
                If BReset Then
                    .AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t, PrintCount=1 WHERE DocumentDate = @DocumentDate#d ")
                Else
                    .AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t, PrintCount=IsNull(PrintCount,1)+1 WHERE DocumentDate = @DocumentDate#d ")
                End If

                .AppendLine("END")
            End With

            Dim cm2 As New SmartSQLClientCommand(sbLogSQL.ToString)

            ' The log statement runs once per sales row, so a day with no rows leaves PrintCount
            ' unchanged and the same letter is chosen next time.
            For Each row As DataRow In dtq.Rows
                With cm2
                    .SetParameter("DocumentDate", dtDocumentDate)
                    .SetParameter("LastProcessDate", Now.Date)
                    .SetParameter("LastProcessTime", Now)
                    .ExecuteNonQueryCommand(erc2)
                End With
            Next

        Catch ex As Exception
            erc2.Add("Unable to export sales." & vbCrLf & ex.Message)
        End Try
        If erc2.Count > 0 Then
            eRsc.Add(erc2.Text)
        End If
    End Sub
    ''' <summary>
    ''' Only two scripts exist here: the SmartPOS folder for one product string and the TouchPOS
    ''' folder for all others. A batch that throws stops the remaining batches through Exit For,
    ''' while errors reported into errMsg let the loop go on. Either way, the collected errors
    ''' appear in one message box.
    ''' </summary>
    Public Overrides Sub CreateProcedure()
        Dim erc As New SmartAccErrMsgList
        Try
            Dim cm = New SmartSQLClientCommand(String.Empty)
            Dim sql As String = String.Empty
            If SmartAccLib.SmartClientEmbeddedDB.Instance.POSProduct = "Smart POS" Then
                sql = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\ParadigmMall\SmartPOS\pfMallPOSSalesIntegration.sql"
            Else
                sql = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\ParadigmMall\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If

            If System.IO.File.Exists(sql) Then
                Dim execSQL() As String
                ' Each line starting with GO, in any case, ends a batch, and the GO text itself is
                ' dropped.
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
