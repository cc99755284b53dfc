Imports System.IO
Imports Newtonsoft
Imports Atp.Net
Imports Atp.Net.Streams
Imports Atp.Net.Core.Common
Imports System.Text
Imports System.IO.File
Imports System.IO.Path
Imports ComponentPro.Saturn
Imports System.Text.RegularExpressions

''' <summary>
''' Builds one daily sales line for a NEX mall tenant, writes it to a pipe-delimited text file,
''' optionally uploads that file by FTP, and installs the stored procedure that produces the
''' figures. StartProcess reads totals from the main database, adds the totals from each registered
''' POS terminal database, and numbers the record with the next running number. That number is saved
''' only after the file is written. It then records the run in AcMallProcessLog. CreateProcedure and
''' CreateProcedureForPOSTerminal run the same SQL script on different clients. They are the setup
''' that pfMallPOSSalesIntegration needs before StartProcess can call it.
''' </summary>
Public Class SubmitSalesNEX
    Inherits SubmitSalesBased


    ''' <summary>
    ''' Problems go into eRsc rather than being thrown, except where dtbSales has no rows, because
    ''' then the Rows(0) reads outside any Try throw.
    ''' </summary>
    Public Overrides Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        Dim strTranNo As String
        Dim eMsgRsc As New SmartAccErrMsgList

        'get pos sales data from SQL
        Dim sCmd As New SmartSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d") 'generate only one sales for all setup pos terminal in same mall tenant
        sCmd.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMallNEX.TenantID)
        sCmd.SetParameter("DocumentDate", dtDocumentDate)
        ' Later code uses only the first row, so this base result must have the same columns as
        ' each terminal result for the merge below to work.
        Dim dtbSales As DataTable = sCmd.ExecuteDataTable

        '2016-06-15(Import Mall POS Sales)
        For Each drMall As DataRow In SmartClientEmbeddedDB.Instance.MyMallNEX.MallPosReg.Rows
            'get pos sales data from SQL
            SmartMallSQLClient.ReInitInstance(drMall("POSDatabaseConnectionString").ToString)
            ' A terminal whose connection test fails is skipped without any error entry, and its
            ' sales are left out of the total.
            If SmartLib.GetPOSTerminalConnectionStatus(drMall("POSDatabaseConnectionString")) = True Then
                Dim sCmdPOS As New SmartMallSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d") 'generate only one sales for all setup pos terminal in same mall tenant
                sCmdPOS.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMallNEX.TenantID)
                sCmdPOS.SetParameter("DocumentDate", dtDocumentDate)
                Dim dtbMallPOSSales As DataTable = sCmdPOS.ExecuteDataTable
                ' When the main database returned no row, the first terminal row is copied in as
                ' the base, and later terminals add to it.
                If dtbMallPOSSales.Rows.Count > 0 And dtbSales.Rows.Count = 0 Then
                    dtbSales.ImportRow(dtbMallPOSSales.Rows(0))
                ElseIf dtbMallPOSSales.Rows.Count > 0 Then
                    With dtbSales
                        .Rows(0).BeginEdit()
                        .Rows(0).Item("DocumentCount") = Convert.ToDouble(.Rows(0).Item("DocumentCount")) + Convert.ToDouble(dtbMallPOSSales.Rows(0).Item("DocumentCount"))
                        .Rows(0).Item("TotalSales") = Convert.ToDouble(.Rows(0).Item("TotalSales")) + Convert.ToDouble(dtbMallPOSSales.Rows(0).Item("TotalSales"))
                        .Rows(0).Item("GSTAmt") = Convert.ToDouble(.Rows(0).Item("GSTAmt")) + Convert.ToDouble(dtbMallPOSSales.Rows(0).Item("GSTAmt"))
                        .Rows(0).Item("Discount") = Convert.ToDouble(.Rows(0).Item("Discount")) + Convert.ToDouble(dtbMallPOSSales.Rows(0).Item("Discount"))
                        .Rows(0).EndEdit()
                        ' Only the in-memory table is committed here. Nothing is written back to
                        ' either database.
                        .AcceptChanges()
                    End With
                End If
            End If
        Next

        'increment auto number and get the tran no.
        Dim intAutoNo As Integer = Convert.ToInt16(SmartClientEmbeddedDB.Instance.MyMallNEX.AutoRunningNo) + 1
        ' The stored AutoRunningNo plus one, so a stored 41 gives transaction number 42. It is
        ' persisted only after the file write succeeds.
        strTranNo = intAutoNo.ToString()

        'write sales data to file
        Dim FILE_NAME As String = SmartClientEmbeddedDB.Instance.MyMallNEX.FileExportDirectory
        ' The file name carries the time only to the second (HHmmss).
        System.Threading.Thread.Sleep(1000)

        ' The name is TenantID_yyyyMMdd_HHmmss.txt under FileExportDirectory, with a backslash
        ' added when the directory lacks one. Two runs in the same second would produce the same
        ' name, and WriteAllText would overwrite the first file.
        With SmartClientEmbeddedDB.Instance.MyMallNEX
            If FILE_NAME.EndsWith("\") Then
                FILE_NAME &= String.Format("{0}_{1}_{2}.txt", .TenantID, Now.ToString("yyyyMMdd"), Now.ToString("HHmmss"))
            Else
                FILE_NAME &= "\" & String.Format("{0}_{1}_{2}.txt", .TenantID, Now.ToString("yyyyMMdd"), Now.ToString("HHmmss"))
            End If
        End With

        Dim sbLine As New StringBuilder
        Dim sDelimiter As String = "|"
        'append data into string builder 
        With sbLine

            ' The fields go in a fixed order: EID, DocumentDate, transaction number, Hour,
            ' DocumentCount, TotalSales, GSTAmt, Discount and NoPax. They are joined by "|" with
            ' no trailing delimiter or newline.
            .Append(dtbSales.Rows(0).Item("EID").ToString)
            .Append(sDelimiter)
            .Append(dtbSales.Rows(0).Item("DocumentDate").ToString)
            .Append(sDelimiter)
            .Append(strTranNo)
            .Append(sDelimiter)
            .Append(dtbSales.Rows(0).Item("Hour").ToString)
            .Append(sDelimiter)
            .Append(dtbSales.Rows(0).Item("DocumentCount").ToString)
            .Append(sDelimiter)
            .Append(dtbSales.Rows(0).Item("TotalSales").ToString)
            .Append(sDelimiter)
            .Append(dtbSales.Rows(0).Item("GSTAmt").ToString)
            .Append(sDelimiter)
            .Append(dtbSales.Rows(0).Item("Discount").ToString)
            .Append(sDelimiter)
            .Append(dtbSales.Rows(0).Item("NoPax").ToString)


        End With
        Try
            ' WriteAllText creates the file or replaces it.
            System.IO.File.WriteAllText(FILE_NAME, sbLine.ToString)

            'on success, update Auto Running No
            Dim dsLocal As New DataSet
            Try
                ' The in-memory value changes first. If reading or writing the XML then fails, the
                ' message box shows the error, but memory and the file on disk no longer agree.
                SmartClientEmbeddedDB.Instance.MyMallNEX.AutoRunningNo = strTranNo
                dsLocal.ReadXml(SmartClientEmbeddedDB.Instance.DatasetFile)
                With dsLocal.Tables("AcMallNEX")
                    ' Only the first AcMallNEX row holds the running number.
                    .Rows(0).Item("AutoRunningNo") = strTranNo
                End With
                dsLocal.AcceptChanges()
                dsLocal.WriteXml(SmartClientEmbeddedDB.Instance.DatasetFile)
            Catch ex As Exception
                MessageBox.Show(ex.ToString, "Error Update Auto Running Number!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                dsLocal.Dispose()
            End Try
        Catch ex As Exception
            ' When the write fails, the number is not advanced, and the FTP step below finds no
            ' file unless an earlier file already has this name.
            eRsc.Add(String.Format("File {0} unable to export txt file. {1}", FILE_NAME, ex.Message))
        End Try


        With SmartClientEmbeddedDB.Instance.MyMallNEX
            ' Upload happens only for the exact string "Y", compared case-sensitively.
            If .IsUploadToFtp.Equals("Y") Then

                If System.IO.File.Exists(FILE_NAME) Then

                    Using trfFtp As New Ftp

                        Try
                            'File Transfer Protocol (FTP) 
                            trfFtp.Encoding = System.Text.Encoding.Default
                            ' The connection uses the configured address and port with no TLS. The
                            ' port text must convert to an Int32, or the Catch below records the
                            ' error.
                            trfFtp.Connect(.MallFtpAddress, Convert.ToInt32(.MallFtpPortNo), SecurityMode.None)
                            trfFtp.Authenticate(.MallFtpUserName, .MallFtpPassword, .MallFtpUserName)
                            trfFtp.UploadFile(FILE_NAME, System.IO.Path.GetFileName(FILE_NAME))

                            Dim strRoot As String = SmartClientEmbeddedDB.Instance.MyMallNEX.FileExportDirectory
                            If strRoot.EndsWith("\") Then
                            Else
                                strRoot &= "\"
                            End If

                            ' Only after a successful upload is the file moved into the sent
                            ' subfolder, replacing any file there with the same name. A failed
                            ' upload leaves it in the export directory.
                            My.Computer.FileSystem.MoveFile(FILE_NAME, strRoot & "sent\" & System.IO.Path.GetFileName(FILE_NAME), True)

                        Catch ex As Exception
                            eRsc.Add(String.Format("File {0} unable to upload to Mall Ftp. {1}{2}", FILE_NAME, ex.Message, vbCrLf))
                        Finally
                            ' Disconnect runs whether or not the upload succeeded.
                            trfFtp.Disconnect()
                        End Try

                    End Using

                End If

            End If
        End With

        Try

            Dim sb As New StringBuilder
            With sb
                ' This is an upsert keyed on DocumentDate. The first run for a date inserts a row,
                ' and later runs only refresh the last process date and time.
                .AppendLine("IF NOT EXISTS (Select 1 From dbo.AcMallProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN")
                .AppendLine("INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime)")
                .AppendLine(" VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t)")
                .AppendLine("END")
                .AppendLine("ELSE BEGIN")
                .AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t WHERE DocumentDate = @DocumentDate#d ")
                .AppendLine("END")
            End With

            Dim infCmd As New SmartSQLClientCommand(sb.ToString)

            ' The loop runs once per sales row with identical parameters, so it repeats the same
            ' upsert. With no rows, nothing is logged.
            For Each dr As DataRow In dtbSales.Rows
                With infCmd

                    .SetParameter("DocumentDate", dtDocumentDate)
                    .SetParameter("LastProcessDate", Now.Date)
                    .SetParameter("LastProcessTime", Now)
                    ' SQL errors are collected in eMsgRsc instead of being thrown.
                    .ExecuteNonQueryCommand(eMsgRsc)

                End With
            Next

        Catch ex As Exception
            eMsgRsc.Add("Unable to export sales." + vbCrLf + ex.Message)
        End Try

        If eMsgRsc.Count > 0 Then
            ' All log errors reach the caller as a single combined entry.
            eRsc.Add(eMsgRsc.Text)
        End If
    End Sub

    ''' <summary>
    ''' Re-initialises SmartSQLClient with the given connection string before testing it.
    ''' SmartSQLClient is the client whose commands StartProcess and CreateProcedure use, so it is
    ''' left pointing at that connection.
    ''' </summary>
    Private Function GetPOSTerminalConnectionStatus(ByVal strConnectionString As String) As Boolean
        Dim blnIsConnected As Boolean = False

        SmartSQLClient.ReInitInstance(strConnectionString)

        If SmartSQLClient.Instance.TestConnection Then
            blnIsConnected = True
        Else
            blnIsConnected = False
        End If

        Return blnIsConnected
    End Function

    Public Overrides Sub CreateProcedure()
        Dim eRsc As New SmartAccErrMsgList

        'Insert into mall tenant sales schedule
        Try
            Dim blnSqlError As Boolean
            Dim infCmd As New SmartSQLClientCommand(String.Empty)
            Dim strSQLPath As String = String.Empty
            ' The script is chosen by the exact POSProduct text. Touch N POS, OneEz and OneF&B
            ' share one script, and any other product falls through to the default TouchPOS
            ' script.
            If SmartClientEmbeddedDB.Instance.POSProduct = "Smart POS" Then
                strSQLPath = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\NEX\SmartPOS\pfMallPOSSalesIntegration.sql"
            ElseIf SmartClientEmbeddedDB.Instance.POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneF&B" Then
                strSQLPath = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\NEX\TouchPOS\pfMallPOSSalesIntegration_TouchNPOS.sql"
            Else
                strSQLPath = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\NEX\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If

            ' A missing script file is skipped silently, without a message.
            If System.IO.File.Exists(strSQLPath) Then

                ' Multiline makes ^ match at the start of every line, and IgnoreCase also matches
                ' "go". The script is therefore split at any line that begins with those letters,
                ' not only at lines holding a lone GO.
                Dim regGo As New Regex("^GO", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                Dim sSqlSplit As String() = regGo.Split(System.IO.File.ReadAllText(strSQLPath))

                Dim eSqlRsc As New SmartAccErrMsgList
                For Each sSql As String In sSqlSplit
                    infCmd.SQL = sSql
                    Try
                        ' Batch errors gathered by ExecuteNonQueryCommand do not stop the loop.
                        ' Only an exception leaves it, so the remaining batches are not run.
                        infCmd.ExecuteNonQueryCommand(eSqlRsc)
                    Catch ex As Exception
                        blnSqlError = True
                        Exit For
                    End Try
                Next
                If eSqlRsc.Count > 0 Then
                    ' Collected batch errors are shown together in one dialog.
                    MessageBox.Show(eSqlRsc.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

        Catch ex As Exception
            eRsc.Add(ex.ToString)
            MessageBox.Show(eRsc.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    ''' <summary>
    ''' Repeats CreateProcedure but through SmartMallSQLClientCommand, so the script goes to the
    ''' mall client's database rather than the main one. Callers should initialise
    ''' SmartMallSQLClient for the intended terminal first.
    ''' </summary>
    Public Sub CreateProcedureForPOSTerminal()

        Dim eRsc As New SmartAccErrMsgList

        Try
            Dim blnSqlError As Boolean
            Dim infCmd As New SmartMallSQLClientCommand(String.Empty)
            Dim strSQLPath As String = String.Empty
            If SmartClientEmbeddedDB.Instance.POSProduct = "Smart POS" Then
                strSQLPath = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\NEX\SmartPOS\pfMallPOSSalesIntegration.sql"
            ElseIf SmartClientEmbeddedDB.Instance.POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneF&B" Then
                strSQLPath = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\NEX\TouchPOS\pfMallPOSSalesIntegration_TouchNPOS.sql"
            Else
                strSQLPath = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\NEX\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If

            If System.IO.File.Exists(strSQLPath) Then

                Dim regGo As New Regex("^GO", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                Dim sSqlSplit As String() = regGo.Split(System.IO.File.ReadAllText(strSQLPath))

                Dim eSqlRsc As New SmartAccErrMsgList
                For Each sSql As String In sSqlSplit
                    infCmd.SQL = sSql
                    Try
                        ' As in CreateProcedure, batch errors are collected and an exception stops
                        ' the remaining batches.
                        infCmd.ExecuteNonQueryCommand(eSqlRsc)
                    Catch ex As Exception
                        blnSqlError = True
                        Exit For
                    End Try
                Next
                If eSqlRsc.Count > 0 Then
                    MessageBox.Show(eSqlRsc.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

        Catch ex As Exception
            eRsc.Add(ex.ToString)
            MessageBox.Show(eRsc.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
