Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' KLIA2: the day's sales of the POS database and, for a POS product other than Smart POS, of every
''' reachable registered POS terminal go into one CSV file {TenantID}_{yyyyMMdd}.csv in the export
''' folder, which is then sent by FTP when the mall's settings ask for it. KLIA keeps no running
''' number. Each result row is logged in dbo.AcMallProcessLog of the POS database.
''' </summary>
Public Class SubmitSalesKLIA
    Inherits SubmitSalesBased

    Public Overrides Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        Dim eMsgRsc As New SmartAccErrMsgList

        ' The POS database's procedure returns the day's sales rows for the tenant. This table is
        ' the base that terminal results are merged into, and it is the only sales source when the
        ' loop below exits at once.
        Dim sCmd As New SmartSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
        sCmd.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMallKLIA.TenantID)
        sCmd.SetParameter("DocumentDate", dtDocumentDate)
        Dim dtbSales As DataTable = sCmd.ExecuteDataTable

        ' Smart POS terminals get no procedure of their own (execSubmitSales installs it only for
        ' the other products), so only the other products' terminals are asked.
        For Each drMall As DataRow In SmartClientEmbeddedDB.Instance.MyMallKLIA.MallPosReg.Rows
            If SmartClientEmbeddedDB.Instance.POSProduct = "Smart POS" Then Exit For
            ' ReInitInstance is called with this terminal's connection string before the
            ' SmartMallSQLClientCommand below is built. A terminal whose status check fails is
            ' skipped and adds no error.
            SmartMallSQLClient.ReInitInstance(drMall("POSDatabaseConnectionString").ToString)
            If SmartLib.GetPOSTerminalConnectionStatus(drMall("POSDatabaseConnectionString")) = True Then
                Dim sCmdPOS As New SmartMallSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
                sCmdPOS.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMallKLIA.TenantID)
                sCmdPOS.SetParameter("DocumentDate", dtDocumentDate)
                ' Merge appends the terminal's rows to dtbSales. Unless a primary key is set, rows
                ' are added rather than matched, and columns the base table lacks are added to it.
                dtbSales.Merge(sCmdPOS.ExecuteDataTable)
            End If
        Next

        Dim FILE_NAME As String = SmartClientEmbeddedDB.Instance.MyMallKLIA.FileExportDirectory
        ' A trailing backslash is added only when missing, so directory C:\Export and tenant T01
        ' give C:\Export\T01_yyyyMMdd.csv.
        If Not FILE_NAME.EndsWith("\") Then FILE_NAME &= "\"
        FILE_NAME &= String.Format("{0}_{1}.csv", SmartClientEmbeddedDB.Instance.MyMallKLIA.TenantID, dtDocumentDate.ToString("yyyyMMdd"))
        Try
            ' Append False overwrites any file of that name. A failure is reported straight into
            ' eRsc, and the method still goes on to the FTP and log steps.
            My.Computer.FileSystem.WriteAllText(FILE_NAME, dtbSales.ToCSV(False, False), False)
        Catch ex As Exception
            eRsc.Add(String.Format("File {0} unable to export csv file. {1}", FILE_NAME, ex.Message))
        End Try

        With SmartClientEmbeddedDB.Instance.MyMallKLIA
            ' The flag must be exactly "Y". File.Exists skips the upload when no file is there to
            ' send.
            If .IsUploadToFtp.Equals("Y") AndAlso IO.File.Exists(FILE_NAME) Then
                Using oFtp As New Atp.Net.Ftp
                    Try
                        oFtp.Encoding = Encoding.Default
                        ' A non-numeric port makes Convert.ToInt32 throw. That, a refused
                        ' connection or a failed login all land in the Catch, leave the file in
                        ' the export folder and are reported into eRsc.
                        oFtp.Connect(.MallFtpAddress, Convert.ToInt32(.MallFtpPortNo), Atp.Net.SecurityMode.None)
                        oFtp.Authenticate(.MallFtpUserName, .MallFtpPassword, .MallFtpUserName)
                        oFtp.UploadFile(FILE_NAME, IO.Path.GetFileName(FILE_NAME))
                        Dim strRoot As String = .FileExportDirectory
                        If Not strRoot.EndsWith("\") Then strRoot &= "\"
                        ' The move runs only after UploadFile returns, so a file still in the
                        ' export folder has not been sent. True overwrites a same-named file
                        ' already in sent\ from an earlier run of that date.
                        My.Computer.FileSystem.MoveFile(FILE_NAME, strRoot & "sent\" & IO.Path.GetFileName(FILE_NAME), True)
                    Catch ex As Exception
                        eRsc.Add(String.Format("File {0} unable to upload to Mall Ftp. {1}", FILE_NAME, ex.Message))
                    Finally
                        ' Disconnect runs in Finally whether or not the connection succeeded,
                        ' before Using disposes the client.
                        oFtp.Disconnect()
                    End Try
                End Using
            End If
        End With

        Dim sb As New StringBuilder
        With sb
            ' This is an upsert keyed on DocumentDate. The first run for a date inserts a row, and
            ' later runs only refresh LastProcessDate and LastProcessTime.
            .AppendLine("IF NOT EXISTS (Select 1 From dbo.AcMallProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN")
            .AppendLine("INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime)")
            .AppendLine(" VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t)")
            .AppendLine("END")
            .AppendLine("ELSE BEGIN")
            .AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t WHERE DocumentDate = @DocumentDate#d ")
            .AppendLine("END")
        End With
        Dim infCmd As New SmartSQLClientCommand(sb.ToString)
        ' The statement runs once per merged sales row with the same parameters, so the log keeps
        ' one row per date. A day with no sales rows writes no log entry.
        For Each dr As DataRow In dtbSales.Rows
            infCmd.SetParameter("DocumentDate", dtDocumentDate)
            infCmd.SetParameter("LastProcessDate", Now.Date)
            infCmd.SetParameter("LastProcessTime", Now)
            infCmd.ExecuteNonQueryCommand(eMsgRsc)
        Next

        ' Database errors gathered during logging reach eRsc as one combined entry.
        If eMsgRsc.Count > 0 Then
            eRsc.Add(eMsgRsc.Text)
        End If
    End Sub

    ''' <summary>
    ''' Installs onto the POS database through SmartSQLClientCommand. CreateProcedureForPOSTerminal
    ''' does the same through SmartMallSQLClientCommand, and StartProcess then calls the installed
    ''' procedure on each terminal.
    ''' </summary>
    Public Overrides Sub CreateProcedure()
        RunProcedureScript(New SmartSQLClientCommand(String.Empty))
    End Sub

    Public Sub CreateProcedureForPOSTerminal()
        RunProcedureScript(New SmartMallSQLClientCommand(String.Empty))
    End Sub

    ''' <summary>
    ''' Installs the sales procedure from Mall API\Script\KLIA, batch by batch, through the given
    ''' command's database.
    ''' </summary>
    Private Sub RunProcedureScript(ByVal infCmd As SmartSQLClientCommand)
        Dim eRsc As New SmartAccErrMsgList
        Try
            Dim strSQLPath As String = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\KLIA\"
            ' The script is picked by the POS product string. The first value gets the SmartPOS
            ' script, three values share the _TouchNPOS variant, and any other value gets the
            ' plain TouchPOS script.
            If SmartClientEmbeddedDB.Instance.POSProduct = "Smart POS" Then
                strSQLPath &= "SmartPOS\pfMallPOSSalesIntegration.sql"
            ElseIf SmartClientEmbeddedDB.Instance.POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance.POSProduct = "OneF&B" Then
                strSQLPath &= "TouchPOS\pfMallPOSSalesIntegration_TouchNPOS.sql"
            Else
                strSQLPath &= "TouchPOS\pfMallPOSSalesIntegration.sql"
            End If
            ' A missing script file is skipped silently: no batch runs and no message appears.
            If System.IO.File.Exists(strSQLPath) Then
                ' Multiline makes ^ match at every line start, so the text splits wherever a line
                ' begins with GO in any case. The GO is dropped and the rest of that line joins
                ' the next batch, so "A\nGO\nB" yields "A\n" and "\nB".
                Dim regGo As New Regex("^GO", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                Dim eSqlRsc As New SmartAccErrMsgList
                For Each sSql As String In regGo.Split(System.IO.File.ReadAllText(strSQLPath))
                    infCmd.SQL = sSql
                    ' Every batch runs even after one fails. Errors pile up in eSqlRsc and are
                    ' shown together in one message box.
                    infCmd.ExecuteNonQueryCommand(eSqlRsc)
                Next
                If eSqlRsc.Count > 0 Then MessageBox.Show(eSqlRsc.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            ' Exceptions outside the batch calls, such as a failure reading the script, are shown
            ' with full detail rather than returned, because this method takes no error list.
            eRsc.Add(ex.ToString)
            MessageBox.Show(eRsc.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
