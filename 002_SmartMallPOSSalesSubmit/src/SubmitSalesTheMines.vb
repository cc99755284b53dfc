''' <summary>
''' Exports one day's POS sales for the configured mall tenant to a CSV file, optionally uploads
''' that file by FTP, and records the run in dbo.AcMallProcessLog. StartProcess gets its rows from
''' the stored procedure dbo.pfMallPOSSalesIntegration, so CreateProcedure must have installed that
''' procedure first by running a SQL script chosen by POS product. The tenant ID, export directory
''' and FTP settings all come from SmartClientEmbeddedDB.Instance.MyMallTheMines. Failures in
''' StartProcess are added to the caller's eRsc list and do not stop the later steps, while
''' CreateProcedure reports its failures in message boxes.
''' </summary>
Public Class SubmitSalesTheMines : Inherits SubmitSalesBased

    Public Overrides Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)

        Dim eRscList As New SmartAccErrMsgList
        Dim cSQLSelect As SmartSQLClientCommand
        cSQLSelect = New SmartSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
        cSQLSelect.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMallTheMines.TenantID)
        cSQLSelect.SetParameter("DocumentDate", dtDocumentDate)
        Dim dt As DataTable = cSQLSelect.ExecuteDataTable
        Dim sFilePath As String = SmartClientEmbeddedDB.Instance.MyMallTheMines.FileExportDirectory
        With SmartClientEmbeddedDB.Instance.MyMallTheMines
            ' Adds the backslash only when it is missing, so the directory and file name are
            ' always joined by exactly one separator.
            If sFilePath.EndsWith("\") Then
                ' The name is the tenant ID, the date as yyMMdd, then the two-digit day again, so
                ' a document date on day 5 gives a name ending in "_D_05.csv".
                sFilePath &= String.Format("{0}_{1}_D_{2}.csv", .TenantID, dtDocumentDate.ToString("yyMMdd"), dtDocumentDate.ToString("dd"))
            Else
                sFilePath &= "\" & String.Format("{0}_{1}_D_{2}.csv", .TenantID, dtDocumentDate.ToString("yyMMdd"), dtDocumentDate.ToString("dd"))
            End If
        End With
        Try
            ' Append is False, so running the same date again overwrites its earlier file. A
            ' failed write is reported, and the upload and log steps still run.
            My.Computer.FileSystem.WriteAllText(sFilePath, dt.ToCSV(False, False), False)
        Catch ex As Exception
            eRsc.Add("Unable to export sales." & vbCrLf & ex.Message)
        End Try

        With SmartClientEmbeddedDB.Instance.MyMallTheMines
            ' The flag must be exactly "Y", because Equals is case-sensitive. The file check skips
            ' the upload when no file is present.
            If .IsUploadToFtp.Equals("Y") AndAlso IO.File.Exists(sFilePath) Then
                Using oFtp As New Atp.Net.Ftp
                    Try
                        oFtp.Encoding = Text.Encoding.Default
                        ' A port value that cannot be converted throws here, and the Catch below
                        ' reports it like any other upload failure.
                        oFtp.Connect(.MallFtpAddress, Convert.ToInt32(.MallFtpPortNo), Atp.Net.SecurityMode.None)
                        oFtp.Authenticate(.MallFtpUserName, .MallFtpPassword, .MallFtpUserName)
                        oFtp.UploadFile(sFilePath, IO.Path.GetFileName(sFilePath))
                    Catch ex As Exception
                        eRsc.Add(String.Format("File {0} unable to upload to Mall Ftp. {1}", sFilePath, ex.Message))
                    Finally
                        ' Runs whether or not the upload succeeded, so the connection is closed
                        ' before the Using block disposes the client.
                        oFtp.Disconnect()
                    End Try

                End Using
            End If
        End With
        
        Dim sb As New System.Text.StringBuilder
        With sb
            ' An upsert keyed on DocumentDate, so each date has one log row holding its latest run
            ' time.
            .AppendLine("IF NOT EXISTS (Select 1 From dbo.AcMallProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN")
            .AppendLine("INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime)")
            .AppendLine(" VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t)")
            .AppendLine("END")
            .AppendLine("ELSE BEGIN")
            .AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t WHERE DocumentDate = @DocumentDate#d ")
            .AppendLine("END")
        End With
        Dim cSql As New SmartSQLClientCommand(sb.ToString)
        ' The same upsert runs once for every exported row. When the procedure returns no rows, no
        ' log row is written or updated.
        For Each dr As DataRow In dt.Rows
            With cSql
                .SetParameter("DocumentDate", dtDocumentDate)
                .SetParameter("LastProcessDate", Now.Date) 'LastProcessDate
                .SetParameter("LastProcessTime", Now) 'LastProcessTime
                .ExecuteNonQueryCommand(eRscList)
            End With

        Next

        ' All logging errors are merged into one entry in the caller's list.
        If eRscList.Count > 0 Then eRsc.Add(eRscList.Text)
    End Sub
    Public Overrides Sub CreateProcedure()
        Dim cErr As New SmartAccErrMsgList
        Try

            Dim cSql As New SmartSQLClientCommand(String.Empty)
            Dim ScriptFile As String = String.Empty
            ' Only the exact string "Smart POS" selects the SmartPOS script; any other product
            ' uses the TouchPOS script.
            If SmartClientEmbeddedDB.Instance.POSProduct = "Smart POS" Then
                ScriptFile = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\TheMines\SmartPOS\pfMallPOSSalesIntegration.sql"
            Else
                ScriptFile = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\TheMines\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If

            ' When the script file is absent, nothing runs and nothing is reported.
            If IO.File.Exists(ScriptFile) Then
                ' GO is a batch separator, not a SQL statement, so the script is split on every
                ' line that starts with GO, in any case, and each batch runs on its own.
                Dim batchRegEx As New System.Text.RegularExpressions.Regex("^GO",
                     System.Text.RegularExpressions.RegexOptions.Multiline Or System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Dim batch() As String = batchRegEx.Split(IO.File.ReadAllText(ScriptFile))
                Dim cErrList As New SmartAccErrMsgList
                Dim bErr As Boolean = False
                For Each sScript In batch
                    cSql.SQL = sScript
                    Try
                        cSql.ExecuteNonQueryCommand(cErrList)
                    Catch ex As Exception
                        bErr = True
                        ' An exception stops all remaining batches. Errors collected in cErrList
                        ' do not stop the loop.
                        Exit For
                    End Try
                Next
                If cErrList.Count > 0 Then
                    MessageBox.Show(cErrList.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

        Catch ex As Exception
            cErr.Add(ex.ToString)
            MessageBox.Show(cErr.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
   
End Class
