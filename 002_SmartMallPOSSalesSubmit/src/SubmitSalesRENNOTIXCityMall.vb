' Builds one day's hourly sales export for a mall tenant. It first reads the main database's
' result and then merges in each reachable POS terminal database's result by hour. The merged rows
' are written as a pipe-separated text file, which is optionally uploaded by SFTP and then moved
' into a "sent" subfolder. Each document date gets a running number: a date already in the XML log
' reuses its number, and a new date takes the stored counter plus one, saved back to both the
' settings dataset and the log. Finally a process-log row for the date is inserted or updated.
' CreateProcedure and CreateProcedureForPOSTerminal run a product-specific SQL script, split into
' GO batches, against the main client and the terminal client respectively.
Imports System.Text
Imports System.IO

Imports ComponentPro.Net

''' <summary>
''' Mall-specific subclass of SubmitSalesBased that fills in StartProcess and CreateProcedure for
''' this mall's file layout and SFTP delivery.
''' </summary>
Public Class SubmitSalesRENNOTIXCityMall
    Inherits SubmitSalesBased

    ''' <summary>
    ''' The steps run in this order: collect and merge, choose the running number, write the file,
    ''' save the number, upload, update the process log. Export and upload failures go into eRsc,
    ''' while failures reading or saving the running-number XML are only shown in message boxes.
    ''' </summary>
    Public Overrides Sub StartProcess(ByVal dtDocumentDate As DateTime, ByRef eRsc As SmartAccErrMsgList)

        Dim aErrs As New SmartAccErrMsgList

        ' The main database's result is the base table; every terminal row is summed into it or
        ' appended to it.
        Dim sSQL As New SmartSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
        sSQL.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMallRENNOTIXCityMall.TenantID)
        sSQL.SetParameter("DocumentDate", dtDocumentDate)
        Dim dtSalesDoc As DataTable = sSQL.ExecuteDataTable

        For Each drPOSReg As DataRow In SmartClientEmbeddedDB.Instance.MyMallRENNOTIXCityMall.MallPosReg.Rows
            ' Points the SmartMallSQLClient instance at this terminal's connection string before
            ' the terminal is tested and queried.
            SmartMallSQLClient.ReInitInstance(drPOSReg("POSDatabaseConnectionString").ToString())

            ' A terminal that fails the connection test is skipped without any message, so its
            ' sales are absent from the file.
            If SmartLib.GetPOSTerminalConnectionStatus(CStr(drPOSReg("POSDatabaseConnectionString"))) Then
                Dim sSQLTerminal As New SmartMallSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
                sSQLTerminal.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMallRENNOTIXCityMall.TenantID)
                sSQLTerminal.SetParameter("DocumentDate", dtDocumentDate)
                Dim dtTerminalSales As DataTable = sSQLTerminal.ExecuteDataTable

                For Each drTerminal As DataRow In dtTerminalSales.Rows
                    ' Hours already returned by the main database are updated. An hour that
                    ' appears only in a terminal's result is added as a new row.
                    Dim drFound() As DataRow = dtSalesDoc.Select(String.Format("Hour='{0}'", drTerminal("Hour").ToString()))
                    If drFound.Length = 0 Then
                        ' An imported row becomes part of dtSalesDoc, so a later terminal with the
                        ' same hour finds it and adds to it instead of adding another row.
                        dtSalesDoc.ImportRow(drTerminal)
                        Continue For
                    End If

                    ' Each matching row gets the terminal's amounts added. For example, a main row
                    ' with DocumentCount 5 and GTOSales 120.50 plus a terminal row with 3 and
                    ' 80.00 becomes 8 and 200.50.
                    For Each drSales As DataRow In drFound
                        drSales.BeginEdit()
                        ' All summed columns must be non-null in both rows, because Convert throws
                        ' on DBNull and the exception leaves StartProcess uncaught.
                        drSales("DocumentCount") = Convert.ToInt32(drSales("DocumentCount")) + Convert.ToInt32(drTerminal("DocumentCount"))
                        drSales("GTOSales") = Convert.ToDecimal(drSales("GTOSales")) + Convert.ToDecimal(drTerminal("GTOSales"))
                        drSales("GSTAmt") = Convert.ToDecimal(drSales("GSTAmt")) + Convert.ToDecimal(drTerminal("GSTAmt"))
                        drSales("Discount") = Convert.ToDecimal(drSales("Discount")) + Convert.ToDecimal(drTerminal("Discount"))
                        drSales("ServiceCharge") = Convert.ToDecimal(drSales("ServiceCharge")) + Convert.ToDecimal(drTerminal("ServiceCharge"))
                        drSales("NoPax") = Convert.ToInt32(drSales("NoPax")) + Convert.ToInt32(drTerminal("NoPax"))
                        drSales("PayBD_Cash") = Convert.ToDecimal(drSales("PayBD_Cash")) + Convert.ToDecimal(drTerminal("PayBD_Cash"))
                        drSales("PayBD_NETS") = Convert.ToDecimal(drSales("PayBD_NETS")) + Convert.ToDecimal(drTerminal("PayBD_NETS"))
                        drSales("PayBD_Visa") = Convert.ToDecimal(drSales("PayBD_Visa")) + Convert.ToDecimal(drTerminal("PayBD_Visa"))
                        drSales("PayBD_Master") = Convert.ToDecimal(drSales("PayBD_Master")) + Convert.ToDecimal(drTerminal("PayBD_Master"))
                        drSales("PayBD_Amex") = Convert.ToDecimal(drSales("PayBD_Amex")) + Convert.ToDecimal(drTerminal("PayBD_Amex"))
                        drSales("PayBD_Voucher") = Convert.ToDecimal(drSales("PayBD_Voucher")) + Convert.ToDecimal(drTerminal("PayBD_Voucher"))
                        drSales("PayBD_Others") = Convert.ToDecimal(drSales("PayBD_Others")) + Convert.ToDecimal(drTerminal("PayBD_Others"))
                        drSales.EndEdit()
                    Next
                Next
            End If
        Next

        ' Commits the merged edits and imported rows so the table holds only the final totals.
        dtSalesDoc.AcceptChanges()

        ' Stays True unless the log already has an entry for this document date, in which case
        ' that date's running number is reused.
        Dim bCreateNewLog As Boolean = True
        Dim dsLog As New DataSet
        Dim strAutoRunningNo As String
        Dim strFileLocation As String
        Try
            ' The per-mall log XML maps each exported date to its running number. If reading
            ' fails, a message box is shown and a new number is taken.
            dsLog.ReadXml(SmartClientEmbeddedDB.Instance.DatasetFile_RENNOTIXCityMall)
            If dsLog.Tables.IndexOf("Mall_RENNOTIXCityMall_Log") >= 0 Then

                For iLoop As Integer = 0 To dsLog.Tables("Mall_RENNOTIXCityMall_Log").Rows.Count - 1
                    With dsLog.Tables("Mall_RENNOTIXCityMall_Log")
                        ' Log dates are stored as yyyy-MM-dd strings, so the document date is
                        ' formatted the same way to compare.
                        If .Rows(iLoop)("DocumentDate") = dtDocumentDate.ToString("yyyy-MM-dd") Then
                            bCreateNewLog = False
                            strAutoRunningNo = .Rows(iLoop)("AutoRunningNo")
                            Exit For
                        End If

                    End With
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error Reading Auto Running Number Log!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dsLog.Dispose()
        End Try

        If bCreateNewLog Then
            ' The stored counter is parsed as Int16 and incremented, so a stored value of 41
            ' produces running number 42.
            Dim intAutoRunningNo As Integer = Convert.ToInt16(SmartClientEmbeddedDB.Instance.MyMallRENNOTIXCityMall.AutoRunningNo) + 1
            strAutoRunningNo = intAutoRunningNo.ToString()
        End If

        strFileLocation = SmartClientEmbeddedDB.Instance.MyMallRENNOTIXCityMall.FileExportDirectory


        System.Threading.Thread.Sleep(1000)

        With SmartClientEmbeddedDB.Instance.MyMallRENNOTIXCityMall
            ' Both branches produce the same name, H followed by the tenant ID, an underscore, the
            ' date as yyyyMMdd and .txt, with exactly one backslash after the directory.
            If strFileLocation.EndsWith("\") = True Then
                strFileLocation = strFileLocation & String.Format("H{0}_{1}.txt", .TenantID, dtDocumentDate.ToString("yyyyMMdd"))
            Else
                strFileLocation = strFileLocation & "\" & String.Format("H{0}_{1}.txt", .TenantID, dtDocumentDate.ToString("yyyyMMdd"))
            End If


        End With

        ' iCount tracks the current row so that no newline is written after the last line.
        Dim iCount As Integer
        Dim oData As New StringBuilder
        Dim strSeparatorString As String = "|"

        iCount = 0

        ' Each sales row becomes one line of 18 pipe-separated fields, and every line carries the
        ' same running number.
        For Each objRow As DataRow In dtSalesDoc.Rows
            iCount = iCount + 1

            oData.Append(objRow("EID").ToString())
            oData.Append(strSeparatorString)

            oData.Append(strAutoRunningNo)
            oData.Append(strSeparatorString)

            oData.Append(objRow("DocumentDate").ToString())
            oData.Append(strSeparatorString)

            oData.Append(objRow("Hour").ToString())
            oData.Append(strSeparatorString)

            oData.Append(objRow("DocumentCount").ToString())
            oData.Append(strSeparatorString)

            oData.Append(objRow("GTOSales").ToString())
            oData.Append(strSeparatorString)

            oData.Append(objRow("GSTAmt").ToString())
            oData.Append(strSeparatorString)

            oData.Append(objRow("Discount").ToString())
            oData.Append(strSeparatorString)

            oData.Append(objRow("ServiceCharge").ToString())
            oData.Append(strSeparatorString)

            oData.Append(objRow("NoPax").ToString())
            oData.Append(strSeparatorString)

            oData.Append(objRow("PayBD_Cash").ToString())
            oData.Append(strSeparatorString)

            oData.Append(objRow("PayBD_NETS").ToString())
            oData.Append(strSeparatorString)

            oData.Append(objRow("PayBD_Visa").ToString())
            oData.Append(strSeparatorString)

            oData.Append(objRow("PayBD_Master").ToString())
            oData.Append(strSeparatorString)

            oData.Append(objRow("PayBD_Amex").ToString())
            oData.Append(strSeparatorString)

            oData.Append(objRow("PayBD_Voucher").ToString())
            oData.Append(strSeparatorString)

            oData.Append(objRow("PayBD_Others").ToString())
            oData.Append(strSeparatorString)

            oData.Append(objRow("GSTRegistered").ToString())

            ' The file has no trailing newline. An empty sales table yields an empty file.
            If iCount <> dtSalesDoc.Rows.Count Then
                oData.Append(Environment.NewLine)
            End If

        Next

        Try
            ' An existing file for the same tenant and date is overwritten.
            File.WriteAllText(strFileLocation, oData.ToString)


            ' The counter and log are saved only for a newly allocated number and only after the
            ' file was written, so rerunning the same date keeps its original number.
            If bCreateNewLog Then
                Dim dsAutoRunningNoLog As New DataSet
                Try
                    ' Updating the in-memory setting as well means a later call in the same
                    ' session increments from the new value.
                    SmartClientEmbeddedDB.Instance.MyMallRENNOTIXCityMall.AutoRunningNo = strAutoRunningNo

                    dsAutoRunningNoLog.ReadXml(SmartClientEmbeddedDB.Instance.DatasetFile)

                    With dsAutoRunningNoLog.Tables("AcMallRENNOTIXCityMall")
                        ' The counter lives in the first row of the AcMallRENNOTIXCityMall table
                        ' inside the settings dataset file.
                        .Rows(0)("AutoRunningNo") = strAutoRunningNo

                        dsAutoRunningNoLog.AcceptChanges()
                        dsAutoRunningNoLog.WriteXml(SmartClientEmbeddedDB.Instance.DatasetFile)
                    End With

                Catch ex As Exception
                    MessageBox.Show(ex.ToString, "Error Update Auto Running Number!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    dsAutoRunningNoLog.Dispose()
                End Try


                Try
                    ' On the first export the log table is created with two string columns before
                    ' the entry is added.
                    If dsLog.Tables.IndexOf("Mall_RENNOTIXCityMall_Log") < 0 Then
                        Dim dtAutoRunningLog As New DataTable("Mall_RENNOTIXCityMall_Log")

                        dsLog.Tables.Add(dtAutoRunningLog)
                        dtAutoRunningLog.Columns.Add(New DataColumn("AutoRunningNo", Type.GetType("System.String")))
                        dtAutoRunningLog.Columns.Add(New DataColumn("DocumentDate", Type.GetType("System.String")))

                        Dim drLog As DataRow = dtAutoRunningLog.NewRow

                        drLog("AutoRunningNo") = strAutoRunningNo
                        drLog("DocumentDate") = dtDocumentDate.ToString("yyyy-MM-dd")
                        dtAutoRunningLog.Rows.Add(drLog)
                        dtAutoRunningLog.AcceptChanges()

                        dsLog.AcceptChanges()

                        dsLog.WriteXml(SmartClientEmbeddedDB.Instance.DatasetFile_RENNOTIXCityMall)
                    Else
                        With dsLog.Tables("Mall_RENNOTIXCityMall_Log")
                            Dim drLog As DataRow = .NewRow
                            drLog("AutoRunningNo") = strAutoRunningNo
                            drLog("DocumentDate") = dtDocumentDate.ToString("yyyy-MM-dd")
                            .Rows.Add(drLog)

                            dsLog.AcceptChanges()

                            dsLog.WriteXml(SmartClientEmbeddedDB.Instance.DatasetFile_RENNOTIXCityMall)
                        End With
                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.ToString, "Error Update Auto Running Number Log!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    dsLog.Dispose()
                End Try


            End If

        Catch ex As Exception
            ' A write failure is reported here. The upload step below still runs, but it acts only
            ' if a file exists at the path.
            eRsc.Add(String.Format("File {0} unable to export txt file. {1}", strFileLocation, ex.Message))
        End Try


        ' A non-empty remote path gets a trailing slash. An empty one stays empty, so the file is
        ' uploaded under its bare name.
        Dim strRemotePath As String = SmartClientEmbeddedDB.Instance.MyMallRENNOTIXCityMall.MallSFtpRemotePath
        If strRemotePath <> "" Then
            If Not strRemotePath.EndsWith("/") Then
                strRemotePath = strRemotePath & "/"
            End If
        End If

        With SmartClientEmbeddedDB.Instance.MyMallRENNOTIXCityMall

            ' Upload happens only when the flag is exactly "Y".
            If .IsUploadToSFtp.Equals("Y") Then

                If File.Exists(strFileLocation) Then
                    Using sftpUploader As New Sftp
                        Try
                            sftpUploader.Encoding = System.Text.Encoding.Default
                            ' The port setting must convert to an integer, otherwise the exception
                            ' is recorded like any other upload failure.
                            sftpUploader.Connect(.MallSFtpAddress, Convert.ToInt32(.MallSFtpPortNo))
                            sftpUploader.Authenticate(.MallSFtpUserName, .MallSFtpPassword)

                            sftpUploader.UploadFile(strFileLocation, strRemotePath & Path.GetFileName(strFileLocation))
                            Dim strExportedFilePath As String

                            strExportedFilePath = SmartClientEmbeddedDB.Instance.MyMallRENNOTIXCityMall.FileExportDirectory

                            ' Ensures a trailing backslash so that "sent\" is appended as a
                            ' subfolder.
                            If strExportedFilePath.EndsWith("\") = True Then
                            Else
                                strExportedFilePath = strExportedFilePath & "\"
                            End If

                            ' The move runs only after a successful upload and overwrites any
                            ' earlier copy in sent. If the move itself fails, the error is
                            ' reported even though the upload succeeded.
                            My.Computer.FileSystem.MoveFile(strFileLocation, strExportedFilePath & "sent\" & Path.GetFileName(strFileLocation), True)
                        Catch ex As Exception

                            eRsc.Add(String.Format("File {0} unable to upload to Mall SFtp. {1}{2}", strFileLocation, ex.Message, vbCrLf))

                        Finally

                            ' Disconnect runs whether or not the upload succeeded.
                            sftpUploader.Disconnect()

                        End Try
                    End Using

                End If


            End If

        End With

        Try

            Dim sbSQL As New StringBuilder

            ' Inserts the date's log row if absent, otherwise refreshes its last process date and
            ' time.
            sbSQL.AppendLine("IF NOT EXISTS (Select 1 From dbo.AcMallProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN")
            sbSQL.AppendLine("INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime)")
            sbSQL.AppendLine(" VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t)")
            sbSQL.AppendLine("END")
            sbSQL.AppendLine("ELSE BEGIN")
            sbSQL.AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t WHERE DocumentDate = @DocumentDate#d ")
            sbSQL.AppendLine("END")

            Dim sSQLUpdateLog As New SmartSQLClientCommand(sbSQL.ToString)

            ' The command runs once per sales row with identical parameters. An empty sales table
            ' leaves AcMallProcessLog untouched.
            For Each drSales As DataRow In dtSalesDoc.Rows

                With sSQLUpdateLog

                    .SetParameter("DocumentDate", dtDocumentDate)
                    .SetParameter("LastProcessDate", Now.Date)
                    .SetParameter("LastProcessTime", Now)

                    ' Command errors are collected in aErrs instead of being thrown.
                    .ExecuteNonQueryCommand(aErrs)

                End With

            Next

        Catch ex As Exception
            aErrs.Add("Error encountered when update AcMallProcessLog." & vbNewLine & ex.Message)
        End Try

        ' All process-log errors are passed to the caller as one combined entry.
        If aErrs.Count > 0 Then
            eRsc.Add(aErrs.Text)
        End If


    End Sub

    ''' <summary>
    ''' Returns the TestConnection result. As a side effect, it leaves SmartSQLClient re-initialised
    ''' with the given connection string.
    ''' </summary>
    Private Function GetPOSTerminalConnectionStatus(ByVal strConnectionString As String) As Boolean

        Dim bSuccess As Boolean = False

        '' Initialize database connection
        SmartSQLClient.ReInitInstance(strConnectionString)

        If SmartSQLClient.Instance.TestConnection Then
            bSuccess = True
        Else
            bSuccess = False
        End If

        Return bSuccess

    End Function


    ''' <summary>
    ''' Chooses the script by POS product, with the third path as the fallback for any other
    ''' product, and runs its batches against the SmartSQLClient instance. A missing script file
    ''' does nothing.
    ''' </summary>
    Public Overrides Sub CreateProcedure()
        Dim aErrMsg As New SmartAccErrMsgList

        Try
            Dim cmd As New SmartSQLClientCommand(String.Empty)

            Dim sScript As String = String.Empty
            If SmartClientEmbeddedDB.Instance.POSProduct = "Smart POS" Then
                sScript = Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\RENNOTIXCityMall\SmartPOS\pfMallPOSSalesIntegration.sql"
            ElseIf SmartClientEmbeddedDB.Instance.POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneF&B" Then
                sScript = Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\RENNOTIXCityMall\TouchPOS\pfMallPOSSalesIntegration_TouchNPOS.sql"
            Else
                sScript = Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\RENNOTIXCityMall\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If

            If File.Exists(sScript) Then
                ' With Multiline, ^ matches at each line start, so the script is cut wherever a
                ' line begins with GO, in any letter case. The GO text is dropped from the pieces.
                Dim r As New System.Text.RegularExpressions.Regex("^GO", System.Text.RegularExpressions.RegexOptions.Multiline Or System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Dim cSQLs() As String = r.Split(File.ReadAllText(sScript))
                Dim aErrs As New SmartAccErrMsgList
                Dim bHasError As Boolean
                For Each sSQL As String In cSQLs
                    cmd.SQL = sSQL
                    Try
                        ' Stops at the first failing batch, leaving earlier batches applied, and
                        ' shows the error text.
                        SmartSQLClient.Instance.ExecuteNonQuery(sSQL)
                    Catch ex As Exception
                        bHasError = True
                        aErrMsg.Add(ex.ToString)
                        Exit For
                    End Try
                Next
                If bHasError Then
                    MessageBox.Show(aErrMsg.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

        Catch ex As Exception
            aErrMsg.Add(ex.ToString)

            MessageBox.Show(aErrMsg.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors CreateProcedure but runs the batches through SmartMallSQLClient, so it affects
    ''' whichever terminal connection that client was last re-initialised with.
    ''' </summary>
    Public Sub CreateProcedureForPOSTerminal()
        Dim aErrMsg As New SmartAccErrMsgList

        Try
            Dim cmd As New SmartMallSQLClientCommand(String.Empty)

            Dim sScript As String = String.Empty

            If SmartClientEmbeddedDB.Instance.POSProduct = "Smart POS" Then
                sScript = Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\RENNOTIXCityMall\SmartPOS\pfMallPOSSalesIntegration.sql"
            ElseIf SmartClientEmbeddedDB.Instance.POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneF&B" Then
                sScript = Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\RENNOTIXCityMall\TouchPOS\pfMallPOSSalesIntegration_TouchNPOS.sql"
            Else
                sScript = Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\RENNOTIXCityMall\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If

            If File.Exists(sScript) Then
                Dim r As New System.Text.RegularExpressions.Regex("^GO", System.Text.RegularExpressions.RegexOptions.Multiline Or System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Dim cSQLs() As String = r.Split(File.ReadAllText(sScript))
                Dim aErrs As New SmartAccErrMsgList
                Dim bHasError As Boolean
                For Each sSQL As String In cSQLs
                    cmd.SQL = sSQL
                    Try
                        ' Like CreateProcedure, it stops at the first failing batch, and earlier
                        ' batches stay applied on the terminal database.
                        SmartMallSQLClient.Instance.ExecuteNonQuery(sSQL)
                    Catch ex As Exception
                        bHasError = True
                        aErrMsg.Add(ex.ToString)
                        Exit For
                    End Try
                Next
                If bHasError Then
                    MessageBox.Show(aErrMsg.Text, "Failed to execute CreateProcedureForPOSTerminal", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

        Catch ex As Exception
            aErrMsg.Add(ex.ToString)

            MessageBox.Show(aErrMsg.Text, "Failed to execute CreateProcedureForPOSTerminal", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


End Class
