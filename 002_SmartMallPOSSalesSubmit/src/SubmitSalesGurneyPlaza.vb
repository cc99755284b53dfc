''' <summary>
''' Writes Gurney Plaza's daily sales as a CSV file and, when enabled, uploads it by FTP.
''' StartProcess runs pfMallPOSSalesIntegration on the POS database for the tenant and date, saves
''' the whole result through ToCSV, uploads the file, then logs the run in AcMallProcessLog. Later
''' steps run even when the file write or upload fails. Export and upload errors go straight into
''' eRsc, log errors into one collected entry. CreateProcedure installs the procedure from a script
''' chosen by POS product and must run first.
''' </summary>
Public Class SubmitSalesGurneyPlaza
    Inherits SubmitSalesBased

    Public Overrides Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        Dim errList As New SmartAccErrMsgList
        Dim cmd As New SmartSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
        cmd.SetParameter("EID", SmartClientEmbeddedDB.Instance().MyMallGurneyPlaza.TenantID)
        cmd.SetParameter("DocumentDate", dtDocumentDate)
        ' Not inside a Try: a failing procedure call throws out of StartProcess before any file is
        ' written.
        Dim exportSales As DataTable = cmd.ExecuteDataTable()

        Dim filePath As String = SmartClientEmbeddedDB.Instance().MyMallGurneyPlaza.FileExportDirectory
        Dim locM As MallGurneyPlaza = SmartClientEmbeddedDB.Instance().MyMallGurneyPlaza
        If filePath.EndsWith("\") Then
            ' Name is tenant ID, yyMMdd, _D_ and dd, so the day of month appears twice, e.g.
            ' tenant ABC on the 5th ends in 05_D_05.csv; a backslash is added only when the folder
            ' lacks one.
            filePath += String.Format("{0}_{1}_D_{2}.csv", locM.TenantID, dtDocumentDate.ToString("yyMMdd"), dtDocumentDate.ToString("dd"))
        Else
            filePath += "\" + String.Format("{0}_{1}_D_{2}.csv", locM.TenantID, dtDocumentDate.ToString("yyMMdd"), dtDocumentDate.ToString("dd"))
        End If
        locM = Nothing

        Try
            ' Overwrites any earlier file for the same tenant and date; a failure is reported to
            ' eRsc and processing continues.
            My.Computer.FileSystem.WriteAllText(filePath, exportSales.ToCSV(False, False), False)
        Catch ex As Exception
            eRsc.Add("Unable to export sales." + vbCrLf + ex.Message)
        End Try

        'Ftp
        Dim locMall As MallGurneyPlaza = SmartClientEmbeddedDB.Instance().MyMallGurneyPlaza
        ' Upload only for exactly Y, compared case-sensitively, and only if a file is at filePath;
        ' the file stays in the export folder after upload.
        If locMall.IsUploadToFtp.Equals("Y") Then
            If IO.File.Exists(filePath) Then
                Using ftp As New Atp.Net.Ftp
                    Try
                        ftp.Encoding = System.Text.Encoding.Default
                        ftp.Connect(locMall.MallFtpAddress, Convert.ToInt32(locMall.MallFtpPortNo), Atp.Net.SecurityMode.None)
                        ftp.Authenticate(locMall.MallFtpUserName, locMall.MallFtpPassword, locMall.MallFtpUserName)
                        ftp.UploadFile(filePath, IO.Path.GetFileName(filePath))
                    Catch ex As Exception
                        ' Upload failures go straight into eRsc; Disconnect in Finally runs
                        ' whether or not the upload worked.
                        eRsc.Add(String.Format("File {0} unable to upload to Mall Ftp. {1}", filePath, ex.Message))
                    Finally
                        ftp.Disconnect()
                    End Try
                End Using
            End If
        End If
        locMall = Nothing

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
        ' Same log upsert once per result row, so an empty result writes no log entry.
        For Each dr As DataRow In exportSales.Rows
            With updateLogCmd
                .SetParameter("DocumentDate", dtDocumentDate)
                .SetParameter("LastProcessDate", Now.Date)
                .SetParameter("LastProcessTime", Now)
                .ExecuteNonQueryCommand(errList)
            End With
        Next

        If errList.Count > 0 Then
            eRsc.Add(errList.Text)
        End If
    End Sub

    Public Overrides Sub CreateProcedure()
        Dim errList As New SmartAccErrMsgList
        Try
            Dim sqlComm As New SmartSQLClientCommand(String.Empty)
            Dim scriptName As String = String.Empty

            ' An exact match on Smart POS picks the SmartPOS script; any other product uses the
            ' TouchPOS one.
            If SmartClientEmbeddedDB.Instance().POSProduct = "Smart POS" Then
                scriptName = IO.Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\GurneyPlaza\SmartPOS\pfMallPOSSalesIntegration.sql"
            Else
                scriptName = IO.Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\GurneyPlaza\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If
            Dim isSqlError As Boolean
            If IO.File.Exists(scriptName) Then
                ' Batches are split at lines starting with GO, in any case, as GO is not sent to
                ' SQL Server.
                Dim regSplitter As New System.Text.RegularExpressions.Regex("^GO", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Multiline)
                Dim arrSQL() As String = regSplitter.Split(IO.File.ReadAllText(scriptName))
                Dim errListTrans As New SmartAccErrMsgList
                For Each s As String In arrSQL
                    sqlComm.SQL = s
                    Try
                        ' With a list passed, errors collect in errListTrans and later batches
                        ' still run, so one message shows them all; no script means no run and no
                        ' message.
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
