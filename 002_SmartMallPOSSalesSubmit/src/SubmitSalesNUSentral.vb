' Builds one day's hourly mall sales file for the configured tenant and submits it. StartProcess
' runs pfMallPOSSalesIntegration on the local database and on each reachable POS terminal, then
' adds the terminal figures into the local rows hour by hour. It picks a running number, either
' reusing the one logged for that document date or taking the stored value plus one, and writes a
' pipe-delimited text file. A new number and its log entry are saved only after the file is
' written. The file may then be uploaded by FTP and moved to a sent folder, and AcMallProcessLog
' is upserted. CreateProcedure and CreateProcedureForPOSTerminal install the procedure from a
' script chosen by POS product, on the local and terminal connections respectively.
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.IO
Imports SLR.SmartAccModule.SharedClass
Imports SLR.SmartAccModule.SharedFunc
Imports Stimulsoft.Report
Imports Atp.Net
Imports Newtonsoft.Json
Imports ComponentPro.Compression
Imports System.Data.SqlClient


Public Class SubmitSalesNUSentral
    Inherits SubmitSalesBased

    Public Overrides Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SLR.SmartAccModule.SharedClass.SmartAccErrMsgList)
        Dim eMsgList As New SmartAccErrMsgList
        Dim rows() As DataRow

        ' The local database's result is the base table, and each terminal's hourly rows are
        ' merged into it below.
        Dim objSmartMallClientCmd As New SmartSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
        objSmartMallClientCmd.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMallNUSentral.TenantID)
        objSmartMallClientCmd.SetParameter("DocumentDate", dtDocumentDate)
        Dim dtMallSales As DataTable = objSmartMallClientCmd.ExecuteDataTable

        '---- Get Sales From POS ----'
        For Each dr As DataRow In SmartClientEmbeddedDB.Instance.MyMallNUSentral.MallPosReg.Rows

            ' Repoints the shared SmartMallSQLClient instance at this terminal's database before
            ' the terminal query is built.
            SmartMallSQLClient.ReInitInstance(dr("POSDatabaseConnectionString").ToString)

            ' Terminals that fail the connection test are skipped without any message, so their
            ' sales are left out of the file.
            If SmartLib.GetPOSTerminalConnectionStatus(CStr(dr("POSDatabaseConnectionString"))) Then
                Dim pdos_Table As DataTable
                Dim pdosCmd As New SmartMallSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
                pdosCmd.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMallNUSentral.TenantID)
                pdosCmd.SetParameter("DocumentDate", dtDocumentDate)
                pdos_Table = pdosCmd.ExecuteDataTable

                For Each row1 As DataRow In pdos_Table.Rows
                    ' POS hours with no matching local row are added as new rows. Duplicate local
                    ' rows for one hour each receive the full terminal amount.
                    rows = dtMallSales.Select(String.Format("Hour='{0}'", row1("Hour").ToString))
                    ' An imported row becomes a match target for later terminals. For example,
                    ' terminal A's hour 10 with sales 100 is imported, then terminal B's hour 10
                    ' with sales 50 is added to it, giving 150.
                    If rows.Length = 0 Then
                        dtMallSales.ImportRow(row1)
                        Continue For
                    End If
                    For Each row As DataRow In rows
                        row.BeginEdit()
                        ' Convert.ToInt32 and Convert.ToDecimal throw on DBNull, and nothing in
                        ' this loop catches that. A null in any summed column ends StartProcess.
                        row("DocumentCount") = Convert.ToInt32(row("DocumentCount")) + Convert.ToInt32(row1("DocumentCount"))
                        row("TotalSales") = Convert.ToDecimal(row("TotalSales")) + Convert.ToDecimal(row1("TotalSales"))
                        row("GSTAmt") = Convert.ToDecimal(row("GSTAmt")) + Convert.ToDecimal(row1("GSTAmt"))
                        row("Discount") = Convert.ToDecimal(row("Discount")) + Convert.ToDecimal(row1("Discount"))
                        row("NoPax") = Convert.ToInt32(row("NoPax")) + Convert.ToInt32(row1("NoPax"))
                        row.EndEdit()
                    Next
                Next
            End If
        Next
        ' Commits the imported and edited rows so the table holds only Unchanged rows before it is
        ' written out.
        dtMallSales.AcceptChanges()


        ' Starts True. It turns False only when the log already holds an entry for this document
        ' date, so rerunning a date keeps its earlier running number.
        Dim needsNewNumber As Boolean = True
        Dim createAutoRunningNumber As String

        Dim ds As New DataSet
        Try
            ' If the log file is missing or unreadable, the catch below shows the error and ds
            ' keeps no log table. The write-back later then creates that table from scratch.
            ds.ReadXml(SmartClientEmbeddedDB.Instance.DatasetFile_NUSentral)

            If ds.Tables.IndexOf("Mall_NUSentral_Log") < 0 Then
                needsNewNumber = True
            Else
                For i As Integer = 0 To ds.Tables("Mall_NUSentral_Log").Rows.Count - 1
                    With ds.Tables("Mall_NUSentral_Log")
                        If .Rows(i)("DocumentDate") = dtDocumentDate.ToString("yyyy-MM-dd") Then
                            needsNewNumber = False
                            createAutoRunningNumber = .Rows(i)("AutoRunningNo")
                            Exit For
                        End If
                    End With
                Next
            End If
        Catch ex As Exception
            ' If the log cannot be read, needsNewNumber stays True and a fresh number is issued.
            MessageBox.Show(ex.ToString, "Error Reading Auto Running Number Log!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ds.Dispose()
        End Try

        If needsNewNumber = True Then
            'add new auto running number
            Dim intAutoRunNo As Integer
            ' Example: a stored AutoRunningNo of "41" gives "42". Convert.ToInt16 throws if the
            ' stored value is outside the Int16 range or is not numeric.
            intAutoRunNo = Convert.ToInt16(SmartClientEmbeddedDB.Instance.MyMallNUSentral.AutoRunningNo) + 1
            createAutoRunningNumber = intAutoRunNo.ToString
        End If

        Dim strExportFileName As String = SmartClientEmbeddedDB.Instance.MyMallNUSentral.FileExportDirectory
        ' Pausing one second before the HHmmss stamp is taken means two calls made one after the
        ' other cannot produce the same file name.
        System.Threading.Thread.Sleep(1000)

        With SmartClientEmbeddedDB.Instance.MyMallNUSentral
            If strExportFileName.EndsWith("\") Then
                strExportFileName += String.Format("{0}_{1}_{2}.txt", .TenantID, dtDocumentDate.ToString("yyyyMMdd"), Now.ToString("HHmmss"))
            Else
                strExportFileName += "\" + String.Format("{0}_{1}_{2}.txt", .TenantID, dtDocumentDate.ToString("yyyyMMdd"), Now.ToString("HHmmss"))
            End If
        End With


        ' Each output line is
        ' EID|DocumentDate|RunningNo|Hour|DocumentCount|TotalSales|GSTAmt|Discount|NoPax. Every
        ' line carries the same running number.
        Dim dd As StringBuilder = New StringBuilder
        Dim sDelimiter As String = "|"
        Dim intLineCount As Integer = 0
        '---- Mall Sales ----'
        For Each dr As DataRow In dtMallSales.Rows

            intLineCount += 1

            dd.Append(dr("EID").ToString)
            dd.Append(sDelimiter)

            dd.Append(dr("DocumentDate").ToString)
            dd.Append(sDelimiter)

            dd.Append(createAutoRunningNumber)
            dd.Append(sDelimiter)

            dd.Append(dr("Hour").ToString)
            dd.Append(sDelimiter)

            dd.Append(dr("DocumentCount").ToString)
            dd.Append(sDelimiter)

            dd.Append(dr("TotalSales").ToString)
            dd.Append(sDelimiter)

            dd.Append(dr("GSTAmt").ToString)
            dd.Append(sDelimiter)

            dd.Append(dr("Discount").ToString)
            dd.Append(sDelimiter)

            dd.Append(dr("NoPax").ToString)


            ' A line break is added between lines only, so the file has no trailing newline. An
            ' empty table gives an empty file.
            If intLineCount <> dtMallSales.Rows.Count Then
                dd.Append(System.Environment.NewLine)
            End If

        Next

        Try
            System.IO.File.WriteAllText(strExportFileName, dd.ToString)

            ' The new number is saved only after WriteAllText succeeds. If the export fails, the
            ' stored number does not advance and the next run issues the same number again.
            If needsNewNumber Then
                Dim ds_NUSentral As New DataSet
                Try

                    ' The number is updated both in memory and in row 0 of the AcMallNUSentral
                    ' table in DatasetFile, so it is still there after a restart. A failure here
                    ' is only shown in a message box and is not added to eRsc.
                    SmartClientEmbeddedDB.Instance.MyMallNUSentral.AutoRunningNo = createAutoRunningNumber

                    ds_NUSentral.ReadXml(SmartClientEmbeddedDB.Instance.DatasetFile)
                    With ds_NUSentral.Tables("AcMallNUSentral")
                        .Rows(0).Item("AutoRunningNo") = createAutoRunningNumber
                    End With
                    ds_NUSentral.AcceptChanges()
                    ds_NUSentral.WriteXml(SmartClientEmbeddedDB.Instance.DatasetFile)
                Catch ex As Exception
                    MessageBox.Show(ex.ToString, "Error Update Auto Running Number!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ds_NUSentral.Dispose()
                End Try

                Try

                    If ds.Tables.IndexOf("Mall_NUSentral_Log") < 0 Then

                        Dim dt As New DataTable("Mall_NUSentral_Log")
                        ds.Tables.Add(dt)
                        dt.Columns.Add(New DataColumn("AutoRunningNo", Type.GetType("System.String")))
                        dt.Columns.Add(New DataColumn("DocumentDate", Type.GetType("System.String")))

                        Dim dr As DataRow = dt.NewRow
                        dr("AutoRunningNo") = createAutoRunningNumber
                        dr("DocumentDate") = dtDocumentDate.ToString("yyyy-MM-dd")

                        dt.Rows.Add(dr)
                        dt.AcceptChanges()

                        ds.AcceptChanges()
                        ds.WriteXml(SmartClientEmbeddedDB.Instance.DatasetFile_NUSentral)

                    Else
                        With ds.Tables("Mall_NUSentral_Log")
                            Dim dr As DataRow = .NewRow
                            dr("AutoRunningNo") = createAutoRunningNumber
                            dr("DocumentDate") = dtDocumentDate.ToString("yyyy-MM-dd")

                            .Rows.Add(dr)

                            ds.AcceptChanges()
                            ds.WriteXml(SmartClientEmbeddedDB.Instance.DatasetFile_NUSentral)
                        End With

                    End If


                Catch ex As Exception
                    MessageBox.Show(ex.ToString, "Error Update Auto Running Number Log!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ds.Dispose()
                End Try

            End If


        Catch ex As Exception
            ' Only export-file failures reach the caller through eRsc. Failures while saving the
            ' running number or the log are only shown in message boxes.
            eRsc.Add(String.Format("File {0} unable to export txt file. {1}", strExportFileName, ex.Message))
        End Try

        With SmartClientEmbeddedDB.Instance.MyMallNUSentral
            If .IsUploadToFtp.Equals("Y") Then
                ' If the export failed there is no file, so the upload is skipped.
                If System.IO.File.Exists(strExportFileName) Then

                    Using objFtp As Ftp = New Ftp
                        Try
                            objFtp.Encoding = System.Text.Encoding.Default()
                            objFtp.Connect(.MallFtpAddress, Convert.ToInt32(.MallFtpPortNo), SecurityMode.None)
                            objFtp.Authenticate(.MallFtpUserName, .MallFtpPassword, .MallFtpUserName)

                            ' The file is uploaded to the FTP working directory under its bare
                            ' file name.
                            objFtp.UploadFile(strExportFileName, System.IO.Path.GetFileName(strExportFileName))

                            Dim exportPath As String = SmartClientEmbeddedDB.Instance.MyMallNUSentral.FileExportDirectory

                            If exportPath.EndsWith("\") Then

                            Else
                                exportPath += "\"
                            End If

                            ' The file is moved to the sent subfolder only after a successful
                            ' upload, overwriting any file of the same name there. If the upload
                            ' fails, the file stays in the export directory.
                            My.Computer.FileSystem.MoveFile(strExportFileName, exportPath + "sent\" + System.IO.Path.GetFileName(strExportFileName), True)
                        Catch ex As Exception
                            eRsc.Add(String.Format("File {0} unable to upload to Mall Ftp. {1}{2}", strExportFileName, ex.Message, vbCrLf))
                        Finally
                            ' Disconnect runs whether or not the connect, upload or move
                            ' succeeded.
                            objFtp.Disconnect()
                        End Try

                    End Using

                End If
            End If
        End With

        Try
            Dim stb As New StringBuilder
            With stb
                ' Upserts a single log row keyed on DocumentDate. It records the date and time of
                ' the last processing run for that document date.
                .AppendLine("IF NOT EXISTS (Select 1 From dbo.AcMallProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN")
                .AppendLine("INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime)")
                .AppendLine(" VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t)")
                .AppendLine("END")
                .AppendLine("ELSE BEGIN")
                .AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t WHERE DocumentDate = @DocumentDate#d ")
                .AppendLine("END")
            End With
            Dim cmd As New SmartSQLClientCommand(stb.ToString)
            ' The same upsert runs once per sales row with identical parameters. When dtMallSales
            ' is empty, AcMallProcessLog is not touched.
            For Each dr As DataRow In dtMallSales.Rows
                With cmd
                    .SetParameter("DocumentDate", dtDocumentDate)
                    .SetParameter("LastProcessDate", Now.Date)
                    .SetParameter("LastProcessTime", Now())
                    .ExecuteNonQueryCommand(eMsgList)
                End With
            Next
        Catch ex As Exception
            eMsgList.Add("Error encountered when update AcMallProcessLog." + vbCrLf + ex.Message)
        End Try

        ' All process-log errors are passed back to the caller as one combined eRsc entry.
        If eMsgList.Count > 0 Then eRsc.Add(eMsgList.Text)

    End Sub

    ''' <summary>
    ''' Besides returning the result, this repoints the shared SmartSQLClient instance at
    ''' strConnectionString, and it stays pointed there after the call returns.
    ''' </summary>
    Private Function GetPOSTerminalConnectionStatus(ByVal strConnectionString As String) As Boolean
        Dim blnReturn As Boolean = False
        SmartSQLClient.ReInitInstance(strConnectionString)
        If SmartSQLClient.Instance.TestConnection = True Then
            blnReturn = True
        Else
            blnReturn = False
        End If

        Return blnReturn
    End Function

    ''' <summary>
    ''' Installs the procedure through SmartSQLClient, on whatever database that instance currently
    ''' points to. Nothing runs if the chosen script file is absent.
    ''' </summary>
    Public Overrides Sub CreateProcedure()
        Dim eMsgList As New SmartAccErrMsgList
        Dim blnSqlError As Boolean

        Try
            Dim cmd As New SmartSQLClientCommand(String.Empty)

            Dim strInstalledScriptPath As String = String.Empty

            'dunnoa, just add dis ,change my mind later dirty fix
            If SmartClientEmbeddedDB.Instance.POSProduct = "Smart POS" Then
                ' The three product names in the second branch share the _TouchNPOS script. Any
                ' product not listed gets the plain TouchPOS script.
                strInstalledScriptPath = Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\NUSentral\SmartPOS\pfMallPOSSalesIntegration.sql"
            ElseIf SmartClientEmbeddedDB.Instance.POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneF&B" Then
                strInstalledScriptPath = Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\NUSentral\TouchPOS\pfMallPOSSalesIntegration_TouchNPOS.sql"
            Else
                strInstalledScriptPath = Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\NUSentral\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If


            If File.Exists(strInstalledScriptPath) Then
                ' Splits the script at lines beginning with GO, in any letter case. The rest of
                ' each GO line, including its line break, becomes the start of the next batch.
                Dim aSqlSplit As Regex = New Regex("^GO", RegexOptions.Multiline + RegexOptions.IgnoreCase)
                Dim aStmt As String() = aSqlSplit.Split(File.ReadAllText(strInstalledScriptPath))
                Dim objEMsgList As New SmartAccErrMsgList
                For Each stmt As String In aStmt
                    cmd.SQL = stmt
                    Try
                        ' The first batch that fails stops the rest. The failure is shown after
                        ' the loop.
                        SmartSQLClient.Instance.ExecuteNonQuery(stmt)
                    Catch ex As Exception
                        objEMsgList.Add(ex.ToString)
                        blnSqlError = True
                        Exit For
                    End Try
                Next
                If blnSqlError Then MessageBox.Show(objEMsgList.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            eMsgList.Add(ex.ToString)
            MessageBox.Show(eMsgList.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same script through SmartMallSQLClient, so the caller must first point that
    ''' instance at the terminal, for example with ReInitInstance as StartProcess does.
    ''' </summary>
    Public Sub CreateProcedureForPOSTerminal()
        Dim eMsgList As New SmartAccErrMsgList
        Dim blnSqlError As Boolean

        Try
            Dim cmd As New SmartMallSQLClientCommand(String.Empty)

            Dim strInstalledScriptPath As String = String.Empty

            'dunnoa, just add dis ,change my mind later dirty fix
            If SmartClientEmbeddedDB.Instance.POSProduct = "Smart POS" Then
                strInstalledScriptPath = Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\NUSentral\SmartPOS\pfMallPOSSalesIntegration.sql"
            ElseIf SmartClientEmbeddedDB.Instance.POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneF&B" Then
                strInstalledScriptPath = Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\NUSentral\TouchPOS\pfMallPOSSalesIntegration_TouchNPOS.sql"
            Else
                strInstalledScriptPath = Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\NUSentral\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If


            ' A missing script file is skipped silently, with no message and no error returned.
            If File.Exists(strInstalledScriptPath) Then
                Dim aSqlSplit As Regex = New Regex("^GO", RegexOptions.Multiline + RegexOptions.IgnoreCase)
                Dim aStmt As String() = aSqlSplit.Split(File.ReadAllText(strInstalledScriptPath))
                Dim objEMsgList As New SmartAccErrMsgList
                For Each stmt As String In aStmt
                    cmd.SQL = stmt
                    Try
                        ' The first batch that fails stops the rest. The failure is shown after the loop.
                        SmartMallSQLClient.Instance.ExecuteNonQuery(stmt)
                    Catch ex As Exception
                        objEMsgList.Add(ex.ToString)
                        blnSqlError = True
                        Exit For
                    End Try
                Next
                ' Errors are shown to the user only. This method has no error output for a caller
                ' to check.
                If blnSqlError Then MessageBox.Show(objEMsgList.Text, "Failed to execute CreateProcedureForPOSTerminal", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            eMsgList.Add(ex.ToString)
            MessageBox.Show(eMsgList.Text, "Failed to execute CreateProcedureForPOSTerminal", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
