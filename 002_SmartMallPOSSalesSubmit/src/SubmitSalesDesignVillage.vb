' Builds and submits a mall tenant's hourly sales file for one document date. StartProcess takes
' the back-office hourly totals from pfMallPOSSalesIntegration and merges in the totals from each
' reachable POS terminal. It writes the rows as a pipe-delimited text file tagged with a running
' number, optionally uploads it by SFTP, and records the run in AcMallProcessLog. The running
' number is kept per document date in a log XML file, with a counter in the tenant XML dataset, so
' a rerun for a date already logged reuses its number. CreateProcedure and
' CreateProcedureForPOSTerminal install the procedure that StartProcess executes, on the
' back-office connection and on the current terminal connection.
Imports System.IO
Imports System.Text.RegularExpressions
Imports ComponentPro.Net
Imports System.Text

Public Class SubmitSalesDesignVillage
    Inherits SubmitSalesBased

    ''' <summary>
    ''' Errors that should reach the caller are appended to eRsc rather than thrown. Some failures
    ''' only show a message box, and a null numeric field in a merged row raises an exception that
    ''' is not caught here.
    ''' </summary>
    Public Overrides Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        ' Collects errors from the AcMallProcessLog step only. They are copied into eRsc as one
        ' entry at the end.
        Dim eMsgList As SmartAccErrMsgList = New SmartAccErrMsgList
        Dim iDocumentCount As Integer
        ' The back-office result is the base table. Terminal rows are added into hours it
        ' already has, and an hour returned only by a terminal is added as a new row.
        Dim cmdSales As SmartSQLClientCommand = New SmartSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
        cmdSales.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMallDesignVillage.TenantID)
        cmdSales.SetParameter("DocumentDate", dtDocumentDate)
        Dim dtSales As DataTable = cmdSales.ExecuteDataTable()
        Dim sbData As StringBuilder = New StringBuilder()
        Dim sDelimiter As String = "|"
        Dim ExportFileName As String
        Dim sAutoRunningNo As String
        ' Starts True, so a missing or unreadable log file makes the run allocate a new running
        ' number.
        Dim bIsInsertNewSeqNo As Boolean = True
        Dim dsLogSeqNo As DataSet

        For Each drPOS As DataRow In SmartClientEmbeddedDB.Instance.MyMallDesignVillage.MallPosReg.Rows
            ' The shared terminal client is re-pointed at this terminal before the command below
            ' is created, so the command runs against this terminal and not the previous one.
            ' Terminals that fail the connection test are skipped without any error entry.
            SmartMallSQLClient.ReInitInstance(drPOS("POSDatabaseConnectionString").ToString)
            Dim bConnect As Boolean = SmartLib.GetPOSTerminalConnectionStatus(drPOS("POSDatabaseConnectionString"))
            If bConnect = True Then
                Dim cmdSalesPOSReg As SmartMallSQLClientCommand = New SmartMallSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
                cmdSalesPOSReg.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMallDesignVillage.TenantID)
                cmdSalesPOSReg.SetParameter("DocumentDate", dtDocumentDate)
                Dim dtSalesPOSReg As DataTable = cmdSalesPOSReg.ExecuteDataTable()
                For Each drPOSReg As DataRow In dtSalesPOSReg.Rows
                    Dim foundRows() As DataRow
                    ' The hour value is quoted as text in the filter. Terminal rows therefore
                    ' match back-office rows whose Hour has the same string form.
                    foundRows = dtSales.Select(String.Format("Hour='{0}'", drPOSReg("Hour").ToString()))
                    If foundRows.Length = 0 Then
                        ' ImportRow copies the terminal row as-is. For example, a terminal that
                        ' returns hour 22 when the back office has no hour 22 adds a new row with
                        ' the terminal's own figures.
                        dtSales.ImportRow(drPOSReg)
                        Continue For
                    End If
                    For Each drHour As DataRow In foundRows
                        drHour.BeginEdit()
                        ' Each numeric column is summed field by field. For example, a back-office
                        ' GTOSales of 100.00 and a terminal GTOSales of 25.50 for the same hour
                        ' become 125.50. A DBNull in either row makes the Convert call throw.
                        drHour("DocumentCount") = Convert.ToInt32(drHour("DocumentCount")) + Convert.ToInt32(drPOSReg("DocumentCount"))
                        drHour("GTOSales") = Convert.ToDecimal(drHour("GTOSales")) + Convert.ToDecimal(drPOSReg("GTOSales"))
                        drHour("GSTAmt") = Convert.ToDecimal(drHour("GSTAmt")) + Convert.ToDecimal(drPOSReg("GSTAmt"))
                        drHour("Discount") = Convert.ToDecimal(drHour("Discount")) + Convert.ToDecimal(drPOSReg("Discount"))
                        drHour("ServiceCharge") = Convert.ToDecimal(drHour("ServiceCharge")) + Convert.ToDecimal(drPOSReg("ServiceCharge"))
                        drHour("NoPax") = Convert.ToInt32(drHour("NoPax")) + Convert.ToInt32(drPOSReg("NoPax"))
                        drHour("PayBD_Cash") = Convert.ToDecimal(drHour("PayBD_Cash")) + Convert.ToDecimal(drPOSReg("PayBD_Cash"))
                        drHour("PayBD_NETS") = Convert.ToDecimal(drHour("PayBD_NETS")) + Convert.ToDecimal(drPOSReg("PayBD_NETS"))
                        drHour("PayBD_Visa") = Convert.ToDecimal(drHour("PayBD_Visa")) + Convert.ToDecimal(drPOSReg("PayBD_Visa"))
                        drHour("PayBD_Master") = Convert.ToDecimal(drHour("PayBD_Master")) + Convert.ToDecimal(drPOSReg("PayBD_Master"))
                        drHour("PayBD_Amex") = Convert.ToDecimal(drHour("PayBD_Amex")) + Convert.ToDecimal(drPOSReg("PayBD_Amex"))
                        drHour("PayBD_Voucher") = Convert.ToDecimal(drHour("PayBD_Voucher")) + Convert.ToDecimal(drPOSReg("PayBD_Voucher"))
                        drHour("PayBD_Others") = Convert.ToDecimal(drHour("PayBD_Others")) + Convert.ToDecimal(drPOSReg("PayBD_Others"))
                        drHour.EndEdit()
                    Next
                Next
            End If
        Next
        ' Commits the merged and imported rows so the table holds plain unchanged rows before
        ' export.
        dtSales.AcceptChanges()

        'V1.29 - CHANGE TO AutoRunningNo
        dsLogSeqNo = New DataSet
        Dim iLogIndex As Integer
        Try
            ' If the log file is missing or unreadable, the catch below shows a message and leaves
            ' bIsInsertNewSeqNo True, so a fresh number is allocated.
            dsLogSeqNo.ReadXml(SmartClientEmbeddedDB.Instance.DatasetFile_DesignVillage)
            If dsLogSeqNo.Tables.IndexOf("Mall_DesignVillage_Log") < 0 Then
                bIsInsertNewSeqNo = True
            Else
                For iLogIndex = 0 To dsLogSeqNo.Tables("Mall_DesignVillage_Log").Rows.Count - 1
                    ' The log stores dates as yyyy-MM-dd text, so the comparison uses the same
                    ' format. The first matching entry supplies the number, and no new number is
                    ' allocated or saved.
                    If dsLogSeqNo.Tables("Mall_DesignVillage_Log").Rows(iLogIndex)("DocumentDate") = dtDocumentDate.ToString("yyyy-MM-dd") Then
                        bIsInsertNewSeqNo = False
                        sAutoRunningNo = dsLogSeqNo.Tables("Mall_DesignVillage_Log").Rows(iLogIndex)("AutoRunningNo")
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error Reading Auto Running Number Log!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dsLogSeqNo.Dispose()
        End Try

        If bIsInsertNewSeqNo = True Then
            ' The tenant counter is parsed as a 16-bit value and incremented. For example, a
            ' stored "41" gives the running number "42", which is written into every row of the
            ' file.
            Dim iNewAutoRunningNo As Integer = Convert.ToInt16(SmartClientEmbeddedDB.Instance.MyMallDesignVillage.AutoRunningNo) + 1
            sAutoRunningNo = iNewAutoRunningNo.ToString()
        End If
        'END V1.29

        ExportFileName = SmartClientEmbeddedDB.Instance.MyMallDesignVillage.FileExportDirectory
        System.Threading.Thread.Sleep(1000)
        With SmartClientEmbeddedDB.Instance.MyMallDesignVillage
            ' The name is H, then the tenant ID, an underscore and the document date as yyyyMMdd,
            ' with ".txt" appended. A backslash is inserted only when the directory lacks one.
            If ExportFileName.EndsWith("\") Then
                ExportFileName += String.Format("H{0}_{1}.txt", .TenantID, dtDocumentDate.ToString("yyyyMMdd"))
            Else
                ExportFileName += "\" + String.Format("H{0}_{1}.txt", .TenantID, dtDocumentDate.ToString("yyyyMMdd"))
            End If
        End With

        iDocumentCount = 0
        ' Each row becomes one line of 18 pipe-separated fields, in the fixed column order below.
        For Each drow As DataRow In dtSales.Rows
            iDocumentCount += 1
            sbData.Append(drow("EID").ToString())
            sbData.Append(sDelimiter)
            sbData.Append(sAutoRunningNo)
            sbData.Append(sDelimiter)
            sbData.Append(drow("DocumentDate").ToString())
            sbData.Append(sDelimiter)
            sbData.Append(drow("Hour").ToString())
            sbData.Append(sDelimiter)
            sbData.Append(drow("DocumentCount").ToString())
            sbData.Append(sDelimiter)
            sbData.Append(drow("GTOSales").ToString())
            sbData.Append(sDelimiter)
            sbData.Append(drow("GSTAmt").ToString())
            sbData.Append(sDelimiter)
            sbData.Append(drow("Discount").ToString())
            sbData.Append(sDelimiter)
            sbData.Append(drow("ServiceCharge").ToString())
            sbData.Append(sDelimiter)
            sbData.Append(drow("NoPax").ToString())
            sbData.Append(sDelimiter)
            sbData.Append(drow("PayBD_Cash").ToString())
            sbData.Append(sDelimiter)
            sbData.Append(drow("PayBD_NETS").ToString())
            sbData.Append(sDelimiter)
            sbData.Append(drow("PayBD_Visa").ToString())
            sbData.Append(sDelimiter)
            sbData.Append(drow("PayBD_Master").ToString())
            sbData.Append(sDelimiter)
            sbData.Append(drow("PayBD_Amex").ToString())
            sbData.Append(sDelimiter)
            sbData.Append(drow("PayBD_Voucher").ToString())
            sbData.Append(sDelimiter)
            sbData.Append(drow("PayBD_Others").ToString())
            sbData.Append(sDelimiter)
            sbData.Append(drow("GSTRegistered").ToString())
            ' A line break is added only between rows. For example, three rows give two line
            ' breaks and no trailing newline.
            If iDocumentCount <> dtSales.Rows.Count Then sbData.Append(Environment.NewLine)
        Next

        Try
            ' WriteAllText replaces any earlier file for the same tenant and date. The counter and
            ' log below are saved only after the write succeeds.
            System.IO.File.WriteAllText(ExportFileName, sbData.ToString())
            If bIsInsertNewSeqNo = True Then
                'V1.29 - CHANGE For AutoRunningNo
                Dim dsTenantID As DataSet = New DataSet
                Try
                    ' Updates the in-memory counter first, then writes the same value into the
                    ' first AcMallDesignVillage row of the tenant dataset file. A failure here is
                    ' reported, but the log step still runs.
                    SmartClientEmbeddedDB.Instance.MyMallDesignVillage.AutoRunningNo = sAutoRunningNo
                    dsTenantID.ReadXml(SmartClientEmbeddedDB.Instance.DatasetFile)
                    With dsTenantID.Tables("AcMallDesignVillage")
                        .Rows(0)("AutoRunningNo") = sAutoRunningNo
                        dsTenantID.AcceptChanges()
                        dsTenantID.WriteXml(SmartClientEmbeddedDB.Instance.DatasetFile)
                    End With
                Catch ex As Exception
                    MessageBox.Show(ex.ToString, "Error Update Auto Running Number!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    eRsc.Add(String.Format("Unable to update auto running number {0}. {1}", sAutoRunningNo, ex.Message))
                Finally
                    dsTenantID.Dispose()
                End Try

                Try
                    ' When no log table was read, a table with string columns AutoRunningNo and
                    ' DocumentDate is created. Either branch appends one entry for this date and
                    ' rewrites the whole log file.
                    If dsLogSeqNo.Tables.IndexOf("Mall_DesignVillage_Log") < 0 Then
                        Dim dtSeqLog As DataTable = New DataTable("Mall_DesignVillage_Log")
                        dsLogSeqNo.Tables.Add(dtSeqLog)
                        dtSeqLog.Columns.Add(New DataColumn("AutoRunningNo", Type.GetType("System.String")))
                        dtSeqLog.Columns.Add(New DataColumn("DocumentDate", Type.GetType("System.String")))

                        Dim drSeqLog As DataRow = dtSeqLog.NewRow
                        drSeqLog("AutoRunningNo") = sAutoRunningNo
                        drSeqLog("DocumentDate") = dtDocumentDate.ToString("yyyy-MM-dd")
                        dtSeqLog.Rows.Add(drSeqLog)

                        dtSeqLog.AcceptChanges()
                        dsLogSeqNo.AcceptChanges()
                        dsLogSeqNo.WriteXml(SmartClientEmbeddedDB.Instance.DatasetFile_DesignVillage)
                    Else
                        With dsLogSeqNo.Tables("Mall_DesignVillage_Log")
                            Dim drSeqLog As DataRow = .NewRow
                            drSeqLog("AutoRunningNo") = sAutoRunningNo
                            drSeqLog("DocumentDate") = dtDocumentDate.ToString("yyyy-MM-dd")
                            .Rows.Add(drSeqLog)

                            dsLogSeqNo.AcceptChanges()
                            dsLogSeqNo.WriteXml(SmartClientEmbeddedDB.Instance.DatasetFile_DesignVillage)
                        End With
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.ToString, "Error Update Auto Running Number Log!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    dsLogSeqNo.Dispose()
                End Try
                'END V1.29
            End If
        Catch ex As Exception
            eRsc.Add(String.Format("File {0} unable to export txt file. {1}", ExportFileName, ex.Message))
        End Try

        ' A non-empty remote path gets a trailing slash so the file name can be appended directly.
        ' An empty path leaves the remote name as the file name alone.
        Dim sMallSFtpRemotePath As String
        sMallSFtpRemotePath = SmartClientEmbeddedDB.Instance.MyMallDesignVillage.MallSFtpRemotePath
        If sMallSFtpRemotePath <> "" Then
            If sMallSFtpRemotePath.EndsWith("/") = False Then
                sMallSFtpRemotePath = sMallSFtpRemotePath + "/"
            End If
        End If
        With SmartClientEmbeddedDB.Instance.MyMallDesignVillage
            ' The upload needs the flag to be exactly "Y" and the export file to exist on disk.
            If .IsUploadToSFtp.Equals("Y") Then
                If System.IO.File.Exists(ExportFileName) Then
                    Using sFtp As Sftp = New Sftp()
                        Try
                            sFtp.Encoding = System.Text.Encoding.Default
                            sFtp.Connect(.MallSFtpAddress, Convert.ToInt32(.MallSFtpPortNo))
                            sFtp.Authenticate(.MallSFtpUserName, .MallSFtpPassword)
                            sFtp.UploadFile(ExportFileName, sMallSFtpRemotePath + System.IO.Path.GetFileName(ExportFileName))
                            ' After a successful upload, the file is moved into a "sent" subfolder
                            ' of the export directory, overwriting any file of the same name. A
                            ' file still in the export directory therefore has not been uploaded.
                            Dim sSentDir As String = SmartClientEmbeddedDB.Instance.MyMallDesignVillage.FileExportDirectory
                            If sSentDir.EndsWith("\") Then
                            Else
                                sSentDir = sSentDir + "\"
                            End If
                            My.Computer.FileSystem.MoveFile(ExportFileName, sSentDir + "sent\" + System.IO.Path.GetFileName(ExportFileName), True)
                        Catch ex As Exception
                            eRsc.Add(String.Format("File {0} unable to upload to Mall SFtp. {1}{2}", ExportFileName, ex.Message, vbCrLf))
                        Finally
                            ' Disconnect runs whether or not the connect, authenticate or upload
                            ' steps succeeded.
                            sFtp.Disconnect()
                        End Try
                    End Using
                End If
            End If
        End With

        Try
            Dim sb As System.Text.StringBuilder = New System.Text.StringBuilder
            With sb
                ' Inserts or updates the AcMallProcessLog row keyed by the document date, so each
                ' date keeps one row with its latest processing date and time.
                .AppendLine("IF NOT EXISTS (Select 1 From dbo.AcMallProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN")
                .AppendLine("INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime)")
                .AppendLine(" VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t)")
                .AppendLine("END")
                .AppendLine("ELSE BEGIN")
                .AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t WHERE DocumentDate = @DocumentDate#d ")
                .AppendLine("END")
            End With
            Dim ls As SmartSQLClientCommand = New SmartSQLClientCommand(sb.ToString)
            ' The statement runs once per sales row with identical date parameters, so the stored
            ' result matches a single run. When dtSales has no rows, the log is not touched.
            For Each dr As DataRow In dtSales.Rows
                With ls
                    .SetParameter("DocumentDate", dtDocumentDate)
                    .SetParameter("LastProcessDate", Now.Date)
                    .SetParameter("LastProcessTime", Now())
                    .ExecuteNonQueryCommand(eMsgList)
                End With
            Next
        Catch ex As Exception
            eMsgList.Add("Error encountered when update AcMallProcessLog." + vbCrLf + ex.Message)
        End Try

        ' All process-log errors reach the caller as one combined entry in eRsc.
        If eMsgList.Count > 0 Then
            eRsc.Add(eMsgList.Text)
        End If

    End Sub

    ''' <summary>
    ''' Re-points the shared back-office client at the given connection string and returns its
    ''' connection test result. After a call, SmartSQLClient.Instance uses that connection.
    ''' </summary>
    Private Function GetPOSTerminalConnectionStatus(ByVal strConnectionString As String) As Boolean
        Dim bConnect As Boolean = False
        SmartSQLClient.ReInitInstance(strConnectionString)
        If SmartSQLClient.Instance.TestConnection = True Then
            bConnect = True
        Else
            bConnect = False
        End If

        Return bConnect
    End Function

    ''' <summary>
    ''' Installs the back-office copy of pfMallPOSSalesIntegration from a script chosen by POS
    ''' product. Errors are shown in a message box and are not returned to the caller.
    ''' </summary>
    Public Overrides Sub CreateProcedure()

        Dim eRsc As SmartAccErrMsgList = New SmartAccErrMsgList

        Try
            Dim ls As SmartSQLClientCommand = New SmartSQLClientCommand(String.Empty)
            Dim sFileName As String = String.Empty
            ' "Touch N POS", "OneEz" and "OneF&B" use the TouchNPOS script. Any other value,
            ' including an empty one, falls back to the generic TouchPOS script.
            If SmartClientEmbeddedDB.Instance.POSProduct = "Smart POS" Then
                sFileName = Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\DesignVillage\SmartPOS\pfMallPOSSalesIntegration.sql"
            ElseIf SmartClientEmbeddedDB.Instance.POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneF&B" Then
                sFileName = Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\DesignVillage\TouchPOS\pfMallPOSSalesIntegration_TouchNPOS.sql"
            Else
                sFileName = Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\DesignVillage\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If

            ' When the script file is absent, nothing is executed and no error is shown.
            If System.IO.File.Exists(sFileName) Then
                ' With Multiline, ^ matches at every line start, so the script is split into
                ' batches at each line beginning with GO in any case. The GO text is dropped
                ' because it separates batches and is not itself SQL.
                Dim regexObj As Regex = New Regex("^GO", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                Dim SQLArray As String() = regexObj.Split(System.IO.File.ReadAllText(sFileName))
                Dim eMsgList As SmartAccErrMsgList = New SmartAccErrMsgList
                For Each sql As String In SQLArray
                    ls.SQL = sql
                    Try
                        ' Batches run in file order on the back-office connection. The first
                        ' failing batch stops all remaining ones.
                        SmartSQLClient.Instance.ExecuteNonQuery(sql)
                    Catch ex As Exception
                        Dim iErrorDef As Boolean = True
                        eRsc.Add(ex.ToString)
                        MessageBox.Show(eRsc.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit For
                    End Try
                Next
            End If
        Catch ex As Exception
            eRsc.Add(ex.ToString)
            MessageBox.Show(eRsc.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Works like CreateProcedure but runs the script through SmartMallSQLClient.Instance. The
    ''' procedure therefore lands on whichever terminal that client was last re-initialised to, so
    ''' the caller must point it at the target terminal first.
    ''' </summary>
    Public Sub CreateProcedureForPOSTerminal()

        Dim eRsc As SmartAccErrMsgList = New SmartAccErrMsgList

        Try
            Dim ls As SmartMallSQLClientCommand = New SmartMallSQLClientCommand(String.Empty)
            Dim sFileName As String = String.Empty
            If SmartClientEmbeddedDB.Instance.POSProduct = "Smart POS" Then
                sFileName = Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\DesignVillage\SmartPOS\pfMallPOSSalesIntegration.sql"
            ElseIf SmartClientEmbeddedDB.Instance.POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneF&B" Then
                sFileName = Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\DesignVillage\TouchPOS\pfMallPOSSalesIntegration_TouchNPOS.sql"
            Else
                sFileName = Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\DesignVillage\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If

            If System.IO.File.Exists(sFileName) Then
                Dim regexObj As Regex = New Regex("^GO", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                Dim SQLArray As String() = regexObj.Split(System.IO.File.ReadAllText(sFileName))
                Dim eMsgList As SmartAccErrMsgList = New SmartAccErrMsgList
                For Each sql As String In SQLArray
                    ls.SQL = sql
                    Try
                        ' Each batch runs on the current terminal connection, and a failure stops
                        ' the remaining batches after showing the error.
                        SmartMallSQLClient.Instance.ExecuteNonQuery(sql)
                    Catch ex As Exception
                        Dim iErrorDef As Boolean = True
                        eRsc.Add(ex.ToString)
                        MessageBox.Show(eRsc.Text, "Failed to execute CreateProcedureForPOSTerminal", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit For
                    End Try
                Next
            End If
        Catch ex As Exception
            eRsc.Add(ex.ToString)
            MessageBox.Show(eRsc.Text, "Failed to execute CreateProcedureForPOSTerminal", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
