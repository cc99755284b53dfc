' Builds the daily West Coast Plaza sales text file for one document date, saves it to the export
' directory, optionally uploads it over FTP and records the run in AcMallProcessLog. StartProcess
' first picks a terminal code from AcCSM. It then runs the mall integration stored procedure for
' the tenant and writes the first result row as one pipe-delimited ASCII line. The receipt number
' comes from the shared AutoRunningNo setting, which is saved back only after the file write
' succeeds. CreateProcedure runs the SQL script for the current POS product batch by batch,
' choosing by product the same way StartProcess chooses its procedure.
Imports System.Text
Imports Atp.Net
Imports Atp.Net.SecurityMode
Imports System.IO
Imports System.Text.RegularExpressions


Public Class SubmitSalesWestCoastPlaza
    Inherits SubmitSalesBased

    Public Sub New()
    End Sub
    ''' <summary>
    ''' Problems are reported by adding messages to eRsc for the empty result, file, FTP and log
    ''' steps; a failure while rewriting the running number in the dataset file shows a message box
    ''' instead and is not added to eRsc.
    ''' </summary>
    Public Overrides Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        Dim rErrMsgList As New SmartAccErrMsgList
        ' The terminal comes from the latest AcCSM document before the date. Only if there is none
        ' is the earliest document on or after the date used (Datacmd2), and with neither the
        ' default "01" stays.
        Dim Datacmd As SmartSQLClientCommand = New SmartSQLClientCommand("select top 1 Terminal from AcCSM where DocumentDate<@DocumentDate#d Order By DocumentDate desc, DocumentNo desc")
        Datacmd.SetParameter("DocumentDate", dtDocumentDate.Date)
        Dim Datacmd2 As SmartSQLClientCommand = New SmartSQLClientCommand("select top 1 Terminal from AcCSM where DocumentDate>=@DocumentDate#d Order By DocumentDate, DocumentNo")
        Datacmd2.SetParameter("DocumentDate", dtDocumentDate.Date)
        Dim dtMaxDate As DataTable = Nothing
        dtMaxDate = Datacmd.ExecuteDataTable()
        Dim strTerminal As String = "01"
        If dtMaxDate.Rows.Count > 0 Then
            strTerminal = dtMaxDate.Rows(0)("Terminal").ToString()

        Else
            Dim dtminDate As DataTable = Nothing
            dtminDate = Datacmd2.ExecuteDataTable()
            If dtminDate.Rows.Count > 0 Then
                strTerminal = dtminDate.Rows(0)("Terminal").ToString()
            End If
        End If
        Dim strStpName As String
        ' Touch N POS, OneEz and OneF&B share the _TouchNPOS procedure; every other product, Smart
        ' POS included, calls the base procedure.
        If SmartClientEmbeddedDB.Instance.POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneF&B" Then
            strStpName = "Exec dbo.pfMallPOSSalesIntegration_TouchNPOS @EID#s, @DocumentDate#d"
        Else
            strStpName = "Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d"
        End If

        Dim Datacmd1 As SmartSQLClientCommand = New SmartSQLClientCommand(strStpName)
        Datacmd1.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMallWestCoastPlaza.TenantID)
        Datacmd1.SetParameter("DocumentDate", dtDocumentDate)

            Dim dt As DataTable = Nothing

            dt = Datacmd1.ExecuteDataTable()

        Dim strReceiptNo As String
        ' The counter wraps after 9999: a stored "9999" becomes "0" in memory, so the next receipt
        ' number is "1"; a stored "41" gives "42".
        If SmartClientEmbeddedDB.Instance.MyMallWestCoastPlaza.AutoRunningNo = "9999" Then SmartClientEmbeddedDB.Instance.MyMallWestCoastPlaza.AutoRunningNo = "0"
        strReceiptNo = (Convert.ToInt16(SmartClientEmbeddedDB.Instance.MyMallWestCoastPlaza.AutoRunningNo) + 1).ToString
        Dim strTextFilePath As String = SmartClientEmbeddedDB.Instance.MyMallWestCoastPlaza.FileExportDirectory
        With SmartClientEmbeddedDB.Instance.MyMallWestCoastPlaza
            If strTextFilePath.EndsWith("\") Then
                ' The name follows d{TenantID}_{terminal}_{receipt}_{yyMMddHHmm}.txt, so tenant
                ' T1, terminal 02 and receipt 42 give dT1_02_42_ plus a ten-digit timestamp; the
                ' two branches differ only in adding the missing backslash.
                strTextFilePath = strTextFilePath & String.Format("d{0}_{1}_{2}_{3}{4}.txt", .TenantID, strTerminal, strReceiptNo, Now.ToString("yyMMdd"), Now.ToString("HHmm"))
            Else
                strTextFilePath = strTextFilePath & "\" & String.Format("d{0}_{1}_{2}_{3}{4}.txt", .TenantID, strTerminal, strReceiptNo, Now.ToString("yyMMdd"), Now.ToString("HHmm"))
            End If
        End With
        Dim strBuff As StringBuilder = New StringBuilder
        Dim sDelimiter As String = "|"
        ' Only the first row of the procedure result is written. An empty result is reported to
        ' the caller before any file is written or any upload happens.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            eRsc.Add(String.Format("No sales data found for {0}.", dtDocumentDate.ToString("yyyy-MM-dd")))
            Exit Sub
        End If
        ' Field order is EID, terminal, date, receipt number, open and close receipt,
        ' TOTAL_RECEIPT, then the amount columns ending with NET_SALES; no trailing delimiter or
        ' line break is written.
        strBuff.Append(dt.Rows(0).Item("EID").ToString)
        strBuff.Append(sDelimiter)

        ' Terminal codes longer than six characters keep only their first six.
        If Len(strTerminal) > 6 Then
            strBuff.Append(strTerminal.Substring(0, 6))
        Else
            strBuff.Append(strTerminal)
        End If
        strBuff.Append(sDelimiter)
        strBuff.Append(dt.Rows(0).Item("DocumentDate").ToString)
        strBuff.Append(sDelimiter)
        strBuff.Append(strReceiptNo)
        strBuff.Append(sDelimiter)

        ' Values longer than ten characters keep their last ten, so "000123456789" becomes
        ' "0123456789"; the same rule applies to CLOSE_RECEIPT.
        If Len(dt.Rows(0).Item("OPEN_RECEIPT").ToString) > 10 Then
            strBuff.Append(dt.Rows(0).Item("OPEN_RECEIPT").ToString.Substring(dt.Rows(0).Item("OPEN_RECEIPT").ToString.Length - 10, 10))
        Else
            strBuff.Append(dt.Rows(0).Item("OPEN_RECEIPT").ToString)
        End If

        strBuff.Append(sDelimiter)
        If Len(dt.Rows(0).Item("CLOSE_RECEIPT").ToString) > 10 Then
            strBuff.Append(dt.Rows(0).Item("CLOSE_RECEIPT").ToString.Substring(dt.Rows(0).Item("CLOSE_RECEIPT").ToString.Length - 10, 10))
        Else
            strBuff.Append(dt.Rows(0).Item("CLOSE_RECEIPT").ToString)
        End If
        strBuff.Append(sDelimiter)
        strBuff.Append(dt.Rows(0).Item("TOTAL_RECEIPT").ToString)
            strBuff.Append(sDelimiter)
            strBuff.Append(dt.Rows(0).Item("GROSS_SALES").ToString)
            strBuff.Append(sDelimiter)
            strBuff.Append(dt.Rows(0).Item("TAX").ToString)
            strBuff.Append(sDelimiter)
            strBuff.Append(dt.Rows(0).Item("MISC_TAX").ToString)
            strBuff.Append(sDelimiter)
            strBuff.Append(dt.Rows(0).Item("SVR_CHARGE").ToString)
            strBuff.Append(sDelimiter)
            strBuff.Append(dt.Rows(0).Item("MISC_CHARGE").ToString)
            strBuff.Append(sDelimiter)
            strBuff.Append(dt.Rows(0).Item("DISCOUNT").ToString)
            strBuff.Append(sDelimiter)
            strBuff.Append(dt.Rows(0).Item("ROUNDING_AMT").ToString)
            strBuff.Append(sDelimiter)
            strBuff.Append(dt.Rows(0).Item("NET_SALES").ToString)
        Try
            ' Encoding.ASCII writes any non-ASCII character as '?'. If this write throws, the
            ' running number is not advanced, and the FTP step is skipped when no file exists at
            ' the path.
            System.IO.File.WriteAllText(strTextFilePath, strBuff.ToString, System.Text.Encoding.ASCII)
            Dim dset As New DataSet
            Try
                ' The in-memory setting is updated first, so the next call uses the new number
                ' even if the dataset file cannot be rewritten; the XML copy is changed in row 0
                ' of the AcMallWestCoastPlaza table and the whole dataset is written back.
                SmartClientEmbeddedDB.Instance.MyMallWestCoastPlaza.AutoRunningNo = strReceiptNo
                dset.ReadXml(SmartClientEmbeddedDB.Instance.DatasetFile)
                Dim drs As DataTable = Nothing
                drs = dset.Tables("AcMallWestCoastPlaza")
                drs.Rows(0).Item("AutoRunningNo") = strReceiptNo
                dset.AcceptChanges()
                dset.WriteXml(SmartClientEmbeddedDB.Instance.DatasetFile)
                drs = Nothing
            Catch ex As Exception
                MessageBox.Show(ex.ToString, "Error Update Auto Running Number!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                dset.Dispose()
            End Try

        Catch ex As Exception
            eRsc.Add(String.Format("File {0} unable to export txt file. {1}", strTextFilePath, ex.Message))
        End Try

        'File Ftp
        With SmartClientEmbeddedDB.Instance.MyMallWestCoastPlaza
            ' Upload runs only when IsUploadToFtp is exactly "Y" and the export file exists; the
            ' remote name is the local file name. The connection uses SecurityMode None, and
            ' Disconnect runs in Finally after both success and failure.
            If .IsUploadToFtp.Equals("Y") Then
                If IO.File.Exists(strTextFilePath) Then
                    Using mallFtp As New Ftp
                        Try
                            mallFtp.Encoding = System.Text.Encoding.Default
                            mallFtp.Connect(.MallFtpAddress, Convert.ToInt32(.MallFtpPortNo), None)
                            mallFtp.Authenticate(.MallFtpUserName, .MallFtpPassword, .MallFtpUserName)
                            mallFtp.UploadFile(strTextFilePath, IO.Path.GetFileName(strTextFilePath))
                        Catch ex As Exception
                            eRsc.Add(String.Format("File {0} unable to upload to Mall Ftp. {1}", strTextFilePath, ex.Message))
                        Finally
                            mallFtp.Disconnect()
                        End Try
                    End Using
                End If
            End If
        End With


        'Record Last Process Data
        Dim strSQL As New StringBuilder
        With strSQL
            ' Upsert keyed on DocumentDate: one log row per document date, holding the last
            ' processing date and time.
            .AppendLine("IF NOT EXISTS (Select 1 From dbo.AcMallProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN")
            .AppendLine("INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime)")
            .AppendLine(" VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t)")
            .AppendLine("END")
            .AppendLine("ELSE BEGIN")
            .AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t WHERE DocumentDate = @DocumentDate#d ")
            .AppendLine("END")

        End With
        Dim cmd As New SmartSQLClientCommand(strSQL.ToString)
        ' The same upsert runs once per result row with the same parameters, so the log ends with
        ' the time of this run. Errors gathered in rErrMsgList reach eRsc as one text.
        For Each eRow As DataRow In dt.Rows
            With cmd
                .SetParameter("DocumentDate", dtDocumentDate)
                .SetParameter("LastProcessDate", Now.Date)
                .SetParameter("LastProcessTime", Now)
                .ExecuteNonQueryCommand(rErrMsgList)
            End With
        Next
        If rErrMsgList.Count > 0 Then eRsc.Add(rErrMsgList.Text)
    End Sub

    ''' <summary>
    ''' The script is picked by POS product under the executable's Mall API\Script\WestCoastPlaza
    ''' folder; if that file is missing nothing runs and no message appears.
    ''' </summary>
    Public Overrides Sub CreateProcedure()
        Dim rErrMsgList As New SmartAccErrMsgList
        Try
            Dim cmd As New SmartSQLClientCommand(String.Empty)
            Dim strFile As String = String.Empty
            If SmartClientEmbeddedDB.Instance.POSProduct = "Smart POS" Then
                strFile = Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\WestCoastPlaza\SmartPOS\pfMallPOSSalesIntegration.sql"
            ElseIf SmartClientEmbeddedDB.Instance.POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneF&B" Then
                strFile = Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\WestCoastPlaza\TouchPOS\pfMallPOSSalesIntegration_TouchNPOS.sql"
            Else
                strFile = Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\WestCoastPlaza\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If

            Dim eLoop As Boolean
            If File.Exists(strFile) Then
                ' Multiline makes ^ match at each line start, so the script is split at lines
                ' beginning with GO in any case. Each batch is then executed separately, since GO
                ' is a batch separator rather than T-SQL.
                Dim goRegex As Regex = New Regex("^GO", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                Dim lines() As String = goRegex.Split(File.ReadAllText(strFile))
                Dim eRsc As New SmartAccErrMsgList
                For Each oneline As String In lines
                    With cmd
                        .SQL = oneline
                        ' An exception stops the remaining batches. Errors that
                        ' ExecuteNonQueryCommand adds to eRsc do not stop the loop and are shown
                        ' together in one message box afterwards.
                        Try
                            .ExecuteNonQueryCommand(eRsc)
                        Catch ex As Exception
                            eLoop = True
                            Exit For
                        End Try
                    End With
                Next
                If eRsc.Count > 0 Then
                    MessageBox.Show(eRsc.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            rErrMsgList.Add(ex.ToString())
            MessageBox.Show(rErrMsgList.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
