' Builds a one-line daily sales file for the tenant, names it with a three-digit running number,
' and can upload it by FTP. StartProcess runs a stored procedure on the back-office database and
' on each registered till database, then merges the till totals into the first back-office row. It
' reads the last running number from the shared XML dataset file, writes the text file, and saves
' the new number back to that file. It then uploads the file and moves it into a sent folder, and
' records the processing time in a log table. The two procedure-creation methods install that
' stored procedure from a script file, one on the back office and one on a till. StartProcess
' needs the procedure to exist on each database it queries.
Imports System.Text
Imports Component
Imports IMALL_CompProfile
Imports SharedComponent
Imports SmartAcc
Imports System.IO
Imports IMALL_DataCollectorJR
Imports Atp.Net
Imports System.Text.RegularExpressions

Public Class SubmitSalesBedokMall : Inherits SubmitSalesBased

    ''' <summary>
    ''' Failures in writing the file and updating the log are collected in errList and added to eRsc
    ''' as one entry at the end. FTP failures go straight into eRsc. Failures reading or saving the
    ''' running number appear only in a message box.
    ''' </summary>
    Public Overrides Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        Dim errList As New SmartAccErrMsgList
        Dim strRunningNo As String
        Dim strLastRunningNo As String
        Dim infn As DataSet
        Dim myFile As String
        Dim sbLine As New StringBuilder
        Dim strExportDir As String
        Dim dtProcess As DataTable

        Dim strSQL As String = "Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d"
        Dim mySQLClientCommand As New SmartSQLClientCommand(strSQL)

        mySQLClientCommand.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMallBedokMall.TenantID)
        mySQLClientCommand.SetParameter("DocumentDate", dtDocumentDate)
        ' Only the first row of this result is used later, for the EID, DocumentDate and
        ' TotalSales fields of the output line.
        dtProcess = mySQLClientCommand.ExecuteDataTable()

        'PosBedokMall
        For Each dr As DataRow In SmartClientEmbeddedDB.Instance.MyMallBedokMall.MallPosReg.Rows
            ' Re-points the shared till client at this till's connection string, so the connection
            ' check and the query below both hit the current till.
            SmartMallSQLClient.ReInitInstance(dr("POSDatabaseConnectionString").ToString)
            Dim ConnStatus As Boolean = SmartLib.GetPOSTerminalConnectionStatus(dr("POSDatabaseConnectionString"))
            If ConnStatus = True Then

                Dim strSQLPOS As String = "Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d"
                Dim mySQLClientCommandPOS As New SmartMallSQLClientCommand(strSQLPOS)
                Dim dtProcessPOS As DataTable

                mySQLClientCommandPOS.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMallBedokMall.TenantID)
                mySQLClientCommandPOS.SetParameter("DocumentDate", dtDocumentDate)
                dtProcessPOS = mySQLClientCommandPOS.ExecuteDataTable()

                If dtProcessPOS.Rows.Count > 0 And dtProcess.Rows.Count = 0 Then
                    dtProcess.ImportRow(dtProcessPOS.Rows(0))
                ElseIf dtProcessPOS.Rows.Count > 0 Then
                    With dtProcess
                        .Rows(0).BeginEdit()
                        ' Each reachable till's first-row total is added onto the back-office
                        ' first row (the till's row is taken as it is when there is none). Tills
                        ' that fail the connection check add nothing, and the run carries on
                        ' without them.
                        .Rows(0)("TotalSales") = Convert.ToDecimal(.Rows(0)("TotalSales")) + Convert.ToDecimal(dtProcessPOS.Rows(0)("TotalSales"))
                        .Rows(0).EndEdit()
                        ' dtProcess is never saved back to a database, so AcceptChanges only
                        ' resets the edited row's state.
                        .AcceptChanges()
                    End With

                End If
            End If

        Next

        infn = New DataSet
        Try
            ' Takes the last used number from the first row of the AcMallBedokMall table in the
            ' XML file. If the read fails, the in-memory AutoRunningNo keeps its previous value.
            infn.ReadXml(SmartClientEmbeddedDB.Instance.DatasetFile)
            SmartClientEmbeddedDB.Instance.MyMallBedokMall.AutoRunningNo = infn.Tables("AcMallBedokMall").Rows(0).Item("AutoRunningNo").ToString
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error Get last Running Number!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            infn.Dispose()
        End Try

        ' The sequence wraps after 999: that value is cleared so the next file gets 000.
        If SmartClientEmbeddedDB.Instance.MyMallBedokMall.AutoRunningNo.ToString = "999" Then
            SmartClientEmbeddedDB.Instance.MyMallBedokMall.AutoRunningNo = ""
        End If

        ' Example: stored 41 gives strLastRunningNo "42" and strRunningNo Right("0042",3) = "042".
        ' Empty gives "0" and "000". Non-numeric text makes Convert.ToInt16 throw out of
        ' StartProcess.
        If SmartClientEmbeddedDB.Instance.MyMallBedokMall.AutoRunningNo.ToString = "" Then
            strLastRunningNo = "0"
            strRunningNo = Microsoft.VisualBasic.Right("00" & strLastRunningNo, 3)
        Else
            ' strLastRunningNo is the unpadded value saved to the XML file, and strRunningNo is
            ' the padded form used in the file name.
            strLastRunningNo = (Convert.ToInt16(SmartClientEmbeddedDB.Instance.MyMallBedokMall.AutoRunningNo) + 1).ToString
            strRunningNo = Microsoft.VisualBasic.Right("00" & (Convert.ToInt16(SmartClientEmbeddedDB.Instance.MyMallBedokMall.AutoRunningNo) + 1).ToString, 3)
        End If

        ' The file is D<TenantID>.<number>.txt in the export directory; for example, TenantID T1
        ' and number 042 give DT1.042.txt. A backslash is inserted only when the directory lacks
        ' one.
        myFile = SmartClientEmbeddedDB.Instance.MyMallBedokMall.FileExportDirectory
        With SmartClientEmbeddedDB.Instance.MyMallBedokMall
            If myFile.EndsWith("\") = True Then
                myFile = myFile & String.Format("D{0}.{1}.txt", .TenantID, strRunningNo)
            Else
                myFile = myFile & "\" & String.Format("D{0}.{1}.txt", .TenantID, strRunningNo)
            End If
        End With

        ' Layout: "D", the EID, the DocumentDate text and the total, with no separators. The date
        ' text comes straight from ToString of the returned column.
        sbLine.Append("D")
        sbLine.Append(dtProcess.Rows(0)("EID").ToString)
        sbLine.Append(dtProcess.Rows(0)("DocumentDate").ToString)
        ' Pads to 11 characters, and the decimal point counts toward the width. Example: 123.45
        ' becomes "0000000123.45", whose last 11 characters are "00000123.45". A longer value
        ' keeps only its rightmost 11 characters.
        sbLine.Append(Microsoft.VisualBasic.Right("0000000" & dtProcess.Rows(0)("TotalSales").ToString, 11))

        Try
            ' Overwrites any file of the same name. The new running number is saved only after
            ' this write succeeds, so a failed write reuses the same number on the next run.
            System.IO.File.WriteAllText(myFile, sbLine.ToString, System.Text.Encoding.ASCII)
            infn = New DataSet
            Try
                ' Re-reads the XML file because the earlier DataSet was disposed. Only
                ' AutoRunningNo in the first row changes before the whole file is rewritten.
                infn.ReadXml(SmartClientEmbeddedDB.Instance.DatasetFile)
                With infn.Tables("AcMallBedokMall")
                    .Rows(0).Item("AutoRunningNo") = strLastRunningNo
                End With
                infn.AcceptChanges()
                infn.WriteXml(SmartClientEmbeddedDB.Instance.DatasetFile)
            Catch ex As Exception
                MessageBox.Show(ex.ToString, "Error Update Auto Running Number!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                infn.Dispose()
            End Try

            With SmartClientEmbeddedDB.Instance.MyMallBedokMall
                ' Upload happens only when IsUploadToFtp equals "Y" exactly (case-sensitive) and
                ' the file exists.
                If .IsUploadToFtp.Equals("Y") Then
                    If System.IO.File.Exists(myFile) Then
                        Using ftpClient As New Ftp
                            Try
                                ftpClient.Encoding = Encoding.Default
                                ' The port is stored as text and must be numeric for
                                ' Convert.ToInt32.
                                ftpClient.Connect(.MallFtpAddress, Convert.ToInt32(.MallFtpPortNo), Atp.Net.SecurityMode.None)
                                ftpClient.Authenticate(.MallFtpUserName, .MallFtpPassword, .MallFtpUserName)
                                ' The file is stored under its bare name in the FTP session's
                                ' current directory.
                                ftpClient.UploadFile(myFile, Path.GetFileName(myFile))

                                strExportDir = SmartClientEmbeddedDB.Instance.MyMallBedokMall.FileExportDirectory

                                If strExportDir.EndsWith("\") = True Then
                                Else
                                    strExportDir = strExportDir & "\"
                                End If

                                ' The file moves into the sent subfolder only after a successful
                                ' upload, replacing any earlier copy there. Files that were not
                                ' uploaded stay in the export directory.
                                Microsoft.VisualBasic.FileIO.FileSystem.MoveFile(myFile, strExportDir & "sent\" & Path.GetFileName(myFile), True)
                            Catch ex As Exception
                                ' An upload or move failure is reported but does not stop the log
                                ' update below.
                                eRsc.Add(String.Format("File {0} unable to upload to Mall Ftp. {1}{2}", myFile, ex.Message, vbCrLf))
                            Finally
                                ' Disconnect runs even when Connect or Authenticate threw.
                                ftpClient.Disconnect()
                            End Try
                        End Using
                    End If
                End If
            End With

            Dim sb1 As New StringBuilder
            With sb1
                ' Upserts one log row per document date: the first run inserts it, and later runs
                ' refresh LastProcessDate and LastProcessTime.
                .AppendLine("IF NOT EXISTS (Select 1 From dbo.AcMallProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN")
                .AppendLine("INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime)")
                .AppendLine(" VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t)")
                .AppendLine("END")
                .AppendLine("ELSE BEGIN")
                .AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t WHERE DocumentDate = @DocumentDate#d ")
                .AppendLine("END")
            End With
            Dim SQL As String = sb1.ToString
            Dim SQLCmd As New SmartSQLClientCommand(SQL)
            ' Runs the same upsert once per dtProcess row. The parameters never change, so every
            ' pass after the first repeats the update.
            For Each dr As DataRow In dtProcess.Rows
                With SQLCmd
                    .SetParameter("DocumentDate", dtDocumentDate)
                    .SetParameter("LastProcessDate", Now.Date)
                    .SetParameter("LastProcessTime", Now)
                    ' Passes errList so any messages it collects are forwarded to eRsc at the end.
                    .ExecuteNonQueryCommand(errList)
                End With
            Next
        Catch ex As Exception
            errList.Add("Unable to export sales." & vbCrLf & ex.Message)
        End Try

        If errList.Count > 0 Then
            eRsc.Add(errList.Text)
        End If
    End Sub

    ''' <summary>
    ''' Picks a script by POSProduct, splits it at lines starting with GO, and runs each batch on
    ''' the back-office database. The split is needed because GO is a batch separator, not a
    ''' statement the server accepts.
    ''' </summary>
    Public Overrides Sub CreateProcedure()
        Dim ErrList As New SmartAccErrMsgList
        Try
            Dim strSQL As String = String.Empty
            Dim mySQLClientCommand As New SmartSQLClientCommand(strSQL)
            Dim strScriptFileName As String = String.Empty
            ' One product value selects the SmartPOS folder script, three others select the
            ' _TouchNPOS script, and any other value falls back to the TouchPOS folder's default
            ' script.
            If SmartClientEmbeddedDB.Instance.POSProduct = "Smart POS" Then
                strScriptFileName = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\BedokMall\SmartPOS\pfMallPOSSalesIntegration.sql"
            ElseIf SmartClientEmbeddedDB.Instance.POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneEz" Or
                SmartClientEmbeddedDB.Instance.POSProduct = "OneF&B" Then
                strScriptFileName = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\BedokMall\TouchPOS\pfMallPOSSalesIntegration_TouchNPOS.sql"
            Else
                strScriptFileName = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\BedokMall\TouchPOS\pfMallPOSSalesIntegration.sql"

            End If
            ' If the script file is missing, nothing runs and no message is shown.
            If File.Exists(strScriptFileName) Then
                Dim testRegEx2 As New Regex("^GO", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                Dim strArray() As String = testRegEx2.Split(File.ReadAllText(strScriptFileName))
                Dim err As New SmartAccErrMsgList
                Dim isErr As Boolean
                For Each strSQL In strArray
                    mySQLClientCommand.SQL = strSQL
                    Try
                        ' A thrown exception ends the loop, so later batches are not run; messages
                        ' gathered in err are shown afterwards.
                        mySQLClientCommand.ExecuteNonQueryCommand(err)
                    Catch ex As Exception
                        isErr = True
                        Exit For
                    End Try
                Next
                If err.Count > 0 Then
                    MessageBox.Show(err.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

        Catch ex As Exception
            ErrList.Add(ex.ToString)
            MessageBox.Show(ErrList.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same script choice and GO splitting as CreateProcedure, but runs each batch through
    ''' the shared till client. It therefore targets whichever till database SmartMallSQLClient was
    ''' last initialised with, so ReInitInstance must be called first.
    ''' </summary>
    Public Sub CreateProcedureForPOSTerminal()
        Dim ErrList As New SmartAccErrMsgList
        Try
            Dim strSQL As String = String.Empty
            Dim mySQLClientCommand As New SmartMallSQLClientCommand(strSQL)
            Dim strScriptFileName As String = String.Empty
            If SmartClientEmbeddedDB.Instance.POSProduct = "Smart POS" Then
                strScriptFileName = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\BedokMall\SmartPOS\pfMallPOSSalesIntegration.sql"
            ElseIf SmartClientEmbeddedDB.Instance.POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneEz" Or
                SmartClientEmbeddedDB.Instance.POSProduct = "OneF&B" Then
                strScriptFileName = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\BedokMall\TouchPOS\pfMallPOSSalesIntegration_TouchNPOS.sql"
            Else
                strScriptFileName = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\BedokMall\TouchPOS\pfMallPOSSalesIntegration.sql"

            End If
            If File.Exists(strScriptFileName) Then
                Dim testRegEx2 As New Regex("^GO", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                Dim strArray() As String = testRegEx2.Split(File.ReadAllText(strScriptFileName))
                Dim err As New SmartAccErrMsgList
                Dim isErr As Boolean
                For Each strSQL In strArray
                    mySQLClientCommand.SQL = strSQL
                    Try
                        SmartMallSQLClient.Instance.ExecuteNonQuery(strSQL)
                    Catch ex As Exception
                        isErr = True
                        ' The exception text is added to err here, so the message box below shows
                        ' it.
                        err.Add(ex.ToString)
                        Exit For
                    End Try
                Next
                If err.Count > 0 Then
                    MessageBox.Show(err.Text, "Failed to execute CreateProcedureForPOSTerminal", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

        Catch ex As Exception
            ErrList.Add(ex.ToString)
            MessageBox.Show(ErrList.Text, "Failed to execute CreateProcedureForPOSTerminal", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
