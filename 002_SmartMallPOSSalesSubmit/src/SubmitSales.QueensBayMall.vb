Imports System.Text

Public Class SubmitSalesQueensBayMall : Inherits SubmitSalesBased

    ''' <summary>
    ''' Export sales to csv point text file 
    ''' </summary>
    ''' <param name="dtDocumentDate">Select document date for resubmit sales</param>
    ''' <param name="eRsc">Display user friendly error report to user</param>
    ''' <remarks>Implement for specific Shopping Mall</remarks>
    Public Overrides Sub StartProcess(dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        'Just standard export as csv file procedure with standard csv header column name
        Dim eMs As New SmartAccErrMsgList
        Dim msc As SmartSQLClientCommand
        Dim msqlBulkUpdate As StringBuilder
        Dim msqlcMD As New SmartSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
        msqlcMD.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMallQueensBayMall.TenantID)
        msqlcMD.SetParameter("DocumentDate", dtDocumentDate)
        Dim dtResult As DataTable = msqlcMD.ExecuteDataTable()
        '3. Save to Output directory
        Dim postFileName As String = SmartClientEmbeddedDB.Instance.MyMallQueensBayMall.FileExportDirectory
        With SmartClientEmbeddedDB.Instance.MyMallQueensBayMall
            'Get POS file place and Set Collection POS file output directory
            If postFileName.EndsWith("\") Then
                postFileName &= String.Format("{0}_{1}_D_{2}.csv", .TenantID, dtDocumentDate.ToString("yyMMdd"), dtDocumentDate.ToString("dd"))
            Else
                postFileName &= "\" & String.Format("{0}_{1}_D_{2}.csv", .TenantID, dtDocumentDate.ToString("yyMMdd"), dtDocumentDate.ToString("dd"))
            End If
        End With

        Try
            'Export CSV
            My.Computer.FileSystem.WriteAllText(postFileName, dtResult.ToCSV(False, False), False)
        Catch ex As Exception
            eRsc.Add("Unable to export sales." & vbCrLf & ex.Message)
        End Try

        'To get mall ftp information
        'Check is the system setup auto ftp transfer sales file
        With SmartClientEmbeddedDB.Instance.MyMallQueensBayMall
            If .IsUploadToFtp.Equals("Y") Then
                If IO.File.Exists(postFileName) Then
                    Using ftp As New Atp.Net.Ftp
                        Try
                            ftp.Encoding = System.Text.Encoding.Default
                            ftp.Connect(.MallFtpAddress, Convert.ToInt32(.MallFtpPortNo), Atp.Net.SecurityMode.None)
                            ftp.Authenticate(.MallFtpUserName, .MallFtpPassword, .MallFtpUserName)
                            ftp.UploadFile(postFileName, IO.Path.GetFileName(postFileName))
                        Catch ex As Exception
                            eRsc.Add(String.Format("File {0} unable to upload to Mall Ftp. {1}", postFileName, ex.Message))
                        Finally
                            ftp.Disconnect()
                        End Try
                    End Using
                End If
            End If
        End With

        '4. Update MallProcessLog
        msqlBulkUpdate = New StringBuilder
        With msqlBulkUpdate
            .AppendLine("IF NOT EXISTS (Select 1 From dbo.AcMallProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN")
            .AppendLine("INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime)")
            .AppendLine(" VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t)")
            .AppendLine("END")
            .AppendLine("ELSE BEGIN")
            .AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t WHERE DocumentDate = @DocumentDate#d ")
            .AppendLine("END")
        End With
        msc = New SmartSQLClientCommand(msqlBulkUpdate.ToString())
        For Each dr As DataRow In dtResult.Rows
            With msc
                .SetParameter("DocumentDate", dtDocumentDate)
                .SetParameter("LastProcessDate", Now().Date)
                .SetParameter("LastProcessTime", Now())
                .ExecuteNonQueryCommand(eMs)
            End With
        Next
        If eMs.Count > 0 Then
            eRsc.Add(eMs.Text)
        End If
    End Sub

    ''' <summary>
    ''' Implement to each shopping mall different integration script
    ''' This should be done in SmartAccFramework.db and included in the setup instead of running
    ''' by submit sales.
    ''' Open 'Script\QueensBayMall' folder on Installation Directory.
    ''' </summary>
    ''' <remarks>We need to include custom function and features that only available for each Shopping Mall</remarks>
    Public Overrides Sub CreateProcedure()
        Dim eMs As New SmartAccErrMsgList
        Try
            Dim mIsError As Boolean
            Dim sql As New SmartSQLClientCommand(String.Empty)
            Dim DBScriptDir As String = String.Empty
            Dim sqlFile As String
            If SmartClientEmbeddedDB.Instance.POSProduct = "Smart POS" Then
                DBScriptDir = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\QueensBayMall\SmartPOS\pfMallPOSSalesIntegration.sql"
            Else
                DBScriptDir = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\QueensBayMall\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If
            If IO.File.Exists(DBScriptDir) Then
                'Execute Procedure if any
                Dim splitRegex As New System.Text.RegularExpressions.Regex("^GO", Text.RegularExpressions.RegexOptions.IgnoreCase Or Text.RegularExpressions.RegexOptions.Multiline)
                Dim sqlFiles As String() = splitRegex.Split(IO.File.ReadAllText(DBScriptDir))
                Dim eMsSub As New SmartAccErrMsgList
                For Each sqlFile In sqlFiles
                    sql.SQL = sqlFile
                    Try
                        sql.ExecuteNonQueryCommand(eMsSub)
                    Catch ex As Exception
                        mIsError = True
                        'for future debug use
                        Exit For
                    End Try
                Next
                If eMsSub.Count > 0 Then
                    MessageBox.Show(eMsSub.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            eMs.Add(ex.ToString)
            MessageBox.Show(eMs.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
