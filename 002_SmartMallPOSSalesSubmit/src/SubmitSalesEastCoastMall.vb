''' <summary>
''' Builds the East Coast Mall daily sales file and, when enabled, sends it by FTP. StartProcess
''' runs pfMallPOSSalesIntegration on the POS database, reads the last running number from the
''' embedded dataset file, writes a one-line text file named with the next number, and saves that
''' number back. It then uploads the file, moves it to a sent folder and logs the run in
''' AcMallProcessLog. SQL, export and upload errors reach the caller's eRsc, while dataset file
''' errors only show a message box. CreateProcedure installs that procedure from a script picked by
''' POS product, so it must run first.
''' </summary>
Public Class SubmitSalesEastCoastMall
    Inherits SubmitSalesBased

    Public Overrides Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        Dim errList As New SmartAccErrMsgList
        Dim cmd As New SmartSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
        cmd.SetParameter("EID", SmartClientEmbeddedDB.Instance().MyMallEastCoastMall.TenantID)
        cmd.SetParameter("DocumentDate", dtDocumentDate)
        Dim exportSales As DataTable = cmd.ExecuteDataTable()

        Dim dsFile As New DataSet
        Try
            dsFile.ReadXml(SmartClientEmbeddedDB.Instance().DatasetFile)
            ' The counter is re-read from row 0 of AcMallEastCoastMall in the dataset file on
            ' every run; if that fails, a message box shows and the value already in memory is
            ' used.
            SmartClientEmbeddedDB.Instance().MyMallEastCoastMall.AutoRunningNo = dsFile.Tables("AcMallEastCoastMall").Rows(0).Item("AutoRunningNo").ToString
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error Get last Running Number!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dsFile.Dispose()
        End Try

        Dim str As String
        Dim lastCount As String
        ' Wraps the counter: a stored 999 is cleared so the next file is numbered 000, giving the
        ' cycle 000, 001, ..., 999, 000.
        If SmartClientEmbeddedDB.Instance().MyMallEastCoastMall.AutoRunningNo.ToString = "999" Then
            SmartClientEmbeddedDB.Instance().MyMallEastCoastMall.AutoRunningNo = ""
        End If
        If SmartClientEmbeddedDB.Instance().MyMallEastCoastMall.AutoRunningNo.ToString = "" Then
            str = "0"
            lastCount = Right("00" & str, 3)
        Else
            Dim intInc As Integer
            ' Example: stored 41 gives intInc 42, str 42 and lastCount Right("0042", 3) = 042;
            ' text that is not a number within Int16 range throws out of StartProcess, since this
            ' is outside any Try.
            intInc = Convert.ToInt16(SmartClientEmbeddedDB.Instance().MyMallEastCoastMall.AutoRunningNo) + 1
            str = intInc.ToString
            lastCount = Right("00" & Convert.ToInt16(SmartClientEmbeddedDB.Instance().MyMallEastCoastMall.AutoRunningNo) + 1, 3)
        End If

        Dim filePath As String = SmartClientEmbeddedDB.Instance().MyMallEastCoastMall.FileExportDirectory
        Dim locM As MallEastCoastMall = SmartClientEmbeddedDB.Instance().MyMallEastCoastMall
        If filePath.EndsWith("\") Then
            ' File name is D, the tenant ID, a dot and the three-digit count, e.g. tenant ABC with
            ' count 042 gives DABC.042.txt; the backslash is added only when the folder lacks one.
            filePath += String.Format("D{0}.{1}.txt", locM.TenantID, lastCount)
        Else
            filePath += "\" + String.Format("D{0}.{1}.txt", locM.TenantID, lastCount)
        End If
        locM = Nothing

        Dim headerDetailLine As New Text.StringBuilder
        headerDetailLine.Append("D")   'Column 1
        ' Only row 0 of the result is written, and an empty result throws here, before the Try, so
        ' the method ends with no file and no counter change.
        headerDetailLine.Append(exportSales.Rows(0).Item("EID").ToString)
        headerDetailLine.Append(exportSales.Rows(0).Item("DocumentDate").ToString)
        ' Total padded with zeros and cut to its last 11 characters: 1234.50 becomes 00001234.50;
        ' a longer value loses its leading characters.
        headerDetailLine.Append(Right("0000000" & exportSales.Rows(0).Item("TotalSales").ToString, 11))

        Try
            ' Written before the counter is saved, so a failed write jumps to the outer Catch and
            ' leaves the number unused for the next run.
            My.Computer.FileSystem.WriteAllText(filePath, headerDetailLine.ToString, False)

            Dim dsExportFile As New DataSet
            Dim dtExport As DataTable
            Try
                dsExportFile.ReadXml(SmartClientEmbeddedDB.Instance().DatasetFile)
                dtExport = dsExportFile.Tables("AcMallEastCoastMall")
                ' Stores the unpadded number (42, not 042); the next run pads it again.
                dtExport.Rows(0).Item("AutoRunningNo") = str
                dsExportFile.AcceptChanges()
                dsExportFile.WriteXml(SmartClientEmbeddedDB.Instance().DatasetFile)
                dtExport = Nothing
            Catch ex As Exception
                MessageBox.Show(ex.ToString, "Error Update Auto Running Number!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                dsExportFile.Dispose()
            End Try

            'Ftp
            Dim locMall As MallEastCoastMall = SmartClientEmbeddedDB.Instance().MyMallEastCoastMall
            ' Upload happens only for exactly Y, compared case-sensitively, and only if the file
            ' exists.
            If locMall.IsUploadToFtp.Equals("Y") Then
                If IO.File.Exists(filePath) Then
                    Using ftp As New Atp.Net.Ftp
                        Try
                            ftp.Encoding = System.Text.Encoding.Default
                            ftp.Connect(locMall.MallFtpAddress, Convert.ToInt32(locMall.MallFtpPortNo), Atp.Net.SecurityMode.None)
                            ftp.Authenticate(locMall.MallFtpUserName, locMall.MallFtpPassword, locMall.MallFtpUserName)
                            ftp.UploadFile(filePath, IO.Path.GetFileName(filePath))

                            Dim trexPath As String = SmartClientEmbeddedDB.Instance().MyMallEastCoastMall.FileExportDirectory
                            If trexPath.EndsWith("\") Then
                            Else
                                trexPath += "\"
                            End If
                            ' Moved into the sent subfolder, overwriting any file of the same
                            ' name, only after the upload succeeded; a failed upload leaves the
                            ' file in the export folder.
                            My.Computer.FileSystem.MoveFile(filePath, trexPath + "sent\" + IO.Path.GetFileName(filePath), True)
                        Catch ex As Exception
                            eRsc.Add(String.Format("File {0} unable to upload to Mall Ftp. {1}{2}", filePath, ex.Message, vbCrLf))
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
            ' The same log upsert runs once per result row with the same DocumentDate, so repeats
            ' just update one log row.
            For Each dr As DataRow In exportSales.Rows
                With updateLogCmd
                    .SetParameter("DocumentDate", dtDocumentDate)
                    .SetParameter("LastProcessDate", Now.Date)
                    .SetParameter("LastProcessTime", Now)
                    .ExecuteNonQueryCommand(errList)
                End With
            Next
        Catch ex As Exception
            errList.Add("Unable to export sales." + vbCrLf + ex.Message)
        End Try


        If errList.Count > 0 Then
            eRsc.Add(errList.Text)
        End If
    End Sub

    'Mall API Sql
    Public Overrides Sub CreateProcedure()
        Dim errList As New SmartAccErrMsgList
        Try
            Dim sqlComm As New SmartSQLClientCommand(String.Empty)
            Dim scriptName As String = String.Empty
            ' Product names are matched exactly: Smart POS uses the SmartPOS script, Touch N POS,
            ' OneEz and OneF&B the _TouchNPOS script, any other value the TouchPOS script.
            If SmartClientEmbeddedDB.Instance().POSProduct = "Smart POS" Then
                scriptName = IO.Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\EastCoastMall\SmartPOS\pfMallPOSSalesIntegration.sql"
            ElseIf SmartClientEmbeddedDB.Instance().POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneF&B" Then
                scriptName = IO.Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\EastCoastMall\TouchPOS\pfMallPOSSalesIntegration_TouchNPOS.sql"
            Else
                scriptName = IO.Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\EastCoastMall\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If
            Dim isSqlError As Boolean
            If IO.File.Exists(scriptName) Then
                ' Splits at each line starting with GO, in any case, because GO separates batches
                ' and is not sent to SQL Server.
                Dim regSplitter As New System.Text.RegularExpressions.Regex("^GO", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Multiline)
                Dim arrSQL() As String = regSplitter.Split(IO.File.ReadAllText(scriptName))
                Dim errListTrans As New SmartAccErrMsgList
                For Each s As String In arrSQL
                    sqlComm.SQL = s
                    Try
                        ' With errListTrans passed, a failing batch adds its error and the next
                        ' batch still runs, so one message lists all failures; a missing script
                        ' runs nothing and shows nothing.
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
