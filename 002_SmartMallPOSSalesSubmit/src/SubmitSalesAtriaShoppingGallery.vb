Imports ComponentPro.Net.Ftp
Imports ComponentPro.Net.Security

Public Class SubmitSalesAtriaShoppingGallery
    Inherits SubmitSalesBased

    ''' <summary>
    ''' Writes one document date's sales to a text file, optionally uploads it by FTP, then records
    ''' the run in AcMallProcessLog. Problems are added to eRsc instead of thrown, except that the
    ''' sales query and path building sit before the Try and reach the caller.
    ''' </summary>
    Public Overrides Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        Dim oEL As New SmartAccErrMsgList
        ' This calls the procedure that CreateProcedure installs, so that must have run against
        ' the database first.
        Dim oCommand As New SmartSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
        oCommand.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMallAtriaShoppingGallery.TenantID)
        oCommand.SetParameter("DocumentDate", dtDocumentDate)
        Dim dtSales As DataTable = oCommand.ExecuteDataTable
        Dim sFilePath As String = SmartClientEmbeddedDB.Instance.MyMallAtriaShoppingGallery.FileExportDirectory
        With SmartClientEmbeddedDB.Instance.MyMallAtriaShoppingGallery
            If sFilePath.EndsWith("\") Then
                ' The name is TenantID, an underscore and the date as ddMMyyyy, day first with no
                ' separators; the backslash test leaves exactly one separator after the directory
                ' either way.
                sFilePath &= String.Format("{0}_{1}.txt", .TenantID, dtDocumentDate.ToString("ddMMyyyy"))
            Else
                sFilePath &= "\" & String.Format("{0}_{1}.txt", .TenantID, dtDocumentDate.ToString("ddMMyyyy"))
            End If
        End With
        Try
            ' Append is False, so running the same date again replaces the earlier file.
            My.Computer.FileSystem.WriteAllText(sFilePath, dtSales.ToCSV(False, False), False)
            With SmartClientEmbeddedDB.Instance.MyMallAtriaShoppingGallery
                ' The case-sensitive check uploads only when the flag is exactly "Y".
                If .IsUploadToFtp.Equals("Y") Then
                    If System.IO.File.Exists(sFilePath) Then
                        Using oFtp As New Atp.Net.Ftp
                            Try
                                oFtp.Encoding = System.Text.Encoding.Default
                                ' The session is plain with no TLS, and a port setting that is not
                                ' numeric throws here and is reported by the Catch below.
                                oFtp.Connect(.MallFtpAddress, Convert.ToInt32(.MallFtpPortNo), Atp.Net.SecurityMode.None)
                                oFtp.Authenticate(.MallFtpUserName, .MallFtpPassword, .MallFtpUserName)
                                oFtp.UploadFile(sFilePath, System.IO.Path.GetFileName(sFilePath))
                                Dim filePath As String = SmartClientEmbeddedDB.Instance.MyMallAtriaShoppingGallery.FileExportDirectory
                                If filePath.EndsWith("\") Then
                                Else
                                    filePath &= "\"
                                End If
                                ' The file moves to a sent subfolder, replacing any same-named
                                ' file there, only after UploadFile returns, so a failed upload
                                ' leaves it in the export directory.
                                My.Computer.FileSystem.MoveFile(sFilePath, filePath & "sent\" & System.IO.Path.GetFileName(sFilePath), True)
                            Catch ex As Exception
                                ' Upload errors go straight to eRsc, not oEL, so the process log
                                ' below is still written after them.
                                eRsc.Add(String.Format("File {0} unable to upload to Mall Ftp. {1}{2}", sFilePath, ex.Message, ControlChars.NewLine))
                            Finally
                                oFtp.Disconnect()
                            End Try
                        End Using
                    End If
                End If
            End With

            Dim sCommand As New System.Text.StringBuilder
            With sCommand
                .AppendLine("IF NOT EXISTS (Select 1 From dbo.AcMallProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN")
                .AppendLine("INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime)")
                .AppendLine(" VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t)")
                .AppendLine("END")
                .AppendLine("ELSE BEGIN")
                .AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t WHERE DocumentDate = @DocumentDate#d ")
                .AppendLine("END")
            End With
            oCommand = New SmartSQLClientCommand(sCommand.ToString)
            ' Each sales row runs the same upsert with the same values, so no rows means no log
            ' entry, and many rows still leave one entry per date holding the latest time.
            For Each dRow As DataRow In dtSales.Rows
                With oCommand
                    .SetParameter("DocumentDate", dtDocumentDate)
                    .SetParameter("LastProcessDate", Now.Date)
                    .SetParameter("LastProcessTime", Now)
                    .ExecuteNonQueryCommand(oEL)
                End With
            Next
        Catch ex As Exception
            ' A failure writing the file or the log lands here, and the steps after it are
            ' skipped.
            oEL.Add("Unable to export sales." & vbNewLine & ex.Message)
        End Try
        ' Errors from oEL reach the caller as one combined entry.
        If oEL.Count > 0 Then
            eRsc.Add(oEL.Text)
        End If
    End Sub

    Public Overrides Sub CreateProcedure()
        Dim oEL As New SmartAccErrMsgList
        Try
            Dim bError As Boolean
            Dim oCommand As New SmartSQLClientCommand(String.Empty)
            Dim sScriptPath As String = String.Empty
            ' Any POSProduct other than exactly "Smart POS" uses the TouchPOS script folder.
            If SmartClientEmbeddedDB.Instance.POSProduct = "Smart POS" Then
                sScriptPath = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\AtriaShoppingGallery\SmartPOS\pfMallPOSSalesIntegration.sql"
            Else
                sScriptPath = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\AtriaShoppingGallery\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If
            If System.IO.File.Exists(sScriptPath) Then
                Dim sqlReg As New System.Text.RegularExpressions.Regex("^GO", System.Text.RegularExpressions.RegexOptions.Multiline Or System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Dim listsql() As String = sqlReg.Split(System.IO.File.ReadAllText(sScriptPath))
                Dim oEL2 As SmartAccErrMsgList = New SmartAccErrMsgList()
                For Each sSQL As String In listsql
                    oCommand.SQL = sSQL
                    Try
                        ' Errors reported into oEL2 let the loop go on to later batches; only a
                        ' thrown exception ends it early.
                        oCommand.ExecuteNonQueryCommand(oEL2)
                    Catch ex As Exception
                        bError = True
                        Exit For
                    End Try
                Next
                If oEL2.Count > 0 Then
                    ' All batch errors appear in one box; a missing script file runs nothing and
                    ' shows nothing.
                    MessageBox.Show(oEL2.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            oEL.Add(ex.ToString)
            MessageBox.Show(oEL.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
