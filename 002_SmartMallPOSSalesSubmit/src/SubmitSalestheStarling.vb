' Builds one day's mall sales submission for a tenant. Hourly sales rows from the main database
' and from each terminal database that passes the connection check are summed into one table,
' written as a pipe-delimited .csv, and a Stimulsoft report is exported beside it as a PDF.
' StartProcess runs the path in a fixed order: query, merge, render, export, optional FTP upload
' and move to a sent folder, then a process-log upsert. POSProduct selects the report layout, the
' stored procedure and the script files that CreateProcedure and CreateProcedureForPOSTerminal run
' to create those procedures. Each terminal step calls SmartMallSQLClient.ReInitInstance with that
' terminal's connection string before building its commands.
Imports System.IO
Imports System.Text.RegularExpressions
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Export
Imports System.Text

''' <summary>
''' Submitter that overrides StartProcess and CreateProcedure from SubmitSalesBased. Every step
''' reads its settings from SmartClientEmbeddedDB.Instance().MyMalltheStarling and chooses its paths
''' and procedures by comparing POSProduct with fixed names.
''' </summary>
Public Class SubmitSalestheStarling
    Inherits SubmitSalesBased

    ''' <summary>
    ''' dtDocumentDate is the business day being submitted. eRsc is only appended to: directly when
    ''' the FTP block throws, and once at the end with everything gathered in eMalls.
    ''' </summary>
    Public Overrides Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        ' Collects failures from the PDF, the text file, the missing-file check and the log
        ' update, so that they reach eRsc as a single entry.
        Dim eMalls As New SmartAccErrMsgList
        Dim dt As DataTable

        Dim dtSales As DataTable


        Dim cmd As SmartSQLClientCommand
        Dim sql As String
        ' The three names that also select the date-range report use a product-specific hourly
        ' procedure, and every other product uses the general one. Terminal databases below always
        ' get the general procedure, whatever the product.
        sql = If(SmartClientEmbeddedDB.Instance().POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneF&B", "Exec dbo.pfMallPOSSalesIntegration_TouchNPOS @EID#s, @DocumentDate#d", "Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
        cmd = New SmartSQLClientCommand(sql)
        cmd.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMalltheStarling.TenantID)
        cmd.SetParameter("DocumentDate", dtDocumentDate)

        ' dt holds the main database's hourly rows. Terminal hours are merged into it, and it is
        ' the only source of the text file.
        dt = cmd.ExecuteDataTable()

        For Each row As DataRow In SmartClientEmbeddedDB.Instance().MyMalltheStarling.MallPosReg.Rows
            ' A terminal that fails the connection check is skipped without any message, so its
            ' sales are left out of dt with no trace in eRsc.
            SmartMallSQLClient.ReInitInstance(row("POSDatabaseConnectionString").ToString)
            If SmartLib.GetPOSTerminalConnectionStatus(row("POSDatabaseConnectionString")) Then
                Dim cmdMall As New SmartMallSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
                cmdMall.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMalltheStarling.TenantID)
                cmdMall.SetParameter("DocumentDate", dtDocumentDate)
                dtSales = cmdMall.ExecuteDataTable()

                For Each dr As DataRow In dtSales.Rows
                    ' Terminal rows are added to hours the main result already has. A terminal
                    ' hour with no matching main row is added as a new row.
                    Dim drHours() As DataRow = dt.Select(String.Format("Hour='{0}'", dr("Hour").ToString))
                    ' Hours are matched as text through DataTable.Select. For example, a terminal
                    ' row for hour 10 with TotalSales 50 and a main row for hour 10 with
                    ' TotalSales 100 leave 150 in dt.
                    If drHours.Length = 0 Then
                        dt.ImportRow(dr)
                        Continue For
                    End If
                    For Each drAppend As DataRow In drHours
                        With drAppend
                            .BeginEdit()
                            ' Each value is converted before adding, so a DBNull in either row
                            ' throws here instead of counting as zero, and the exception leaves
                            ' StartProcess.
                            .Item("DocumentCount") = Convert.ToInt32(.Item("DocumentCount")) + Convert.ToInt32(dr.Item("DocumentCount"))
                            .Item("TotalSales") = Convert.ToDecimal(.Item("TotalSales")) + Convert.ToDecimal(dr.Item("TotalSales"))
                            .Item("GSTAmt") = Convert.ToDecimal(.Item("GSTAmt")) + Convert.ToDecimal(dr.Item("GSTAmt"))
                            .Item("Discount") = Convert.ToDecimal(.Item("Discount")) + Convert.ToDecimal(dr.Item("Discount"))
                            .Item("VoidAmount") = Convert.ToDecimal(.Item("VoidAmount")) + Convert.ToDecimal(dr.Item("VoidAmount"))
                            .Item("NoPax") = Convert.ToInt32(.Item("NoPax")) + Convert.ToInt32(dr.Item("NoPax"))
                            .EndEdit()
                        End With
                    Next
                Next
            End If
        Next
        ' Marks the imported and edited rows as unchanged. After this point the merged values are
        ' only read, to write the text file.
        dt.AcceptChanges()


        '=========== POS Table ============

        Dim rpt As New StiReport
        Dim ds As New DataSet
        Dim dtb As DataTable
        ' There are three report layouts. TouchPOS and TouchF&B render an end-of-day report per
        ' terminal code. The Touch N POS family renders a date-range summary. Every other product
        ' merges the Z-report into a single row.
        If SmartClientEmbeddedDB.Instance().POSProduct = "TouchPOS" Or SmartClientEmbeddedDB.Instance().POSProduct = "TouchF&B" Then
            ' The layout path is built from the executable's folder, so the script tree must ship
            ' next to the program.
            Dim strPath As String = System.IO.Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\theStarling\TouchPOS\EndOfDay.mrt"

            'get terminal
            sql = "Select top 1 Terminal from Accsm"
            Dim cmdd As SmartSQLClientCommand = New SmartSQLClientCommand(sql)
            Dim dtble As DataTable = cmdd.ExecuteDataTable
            Dim terminal As String
            ' An empty Accsm table falls back to terminal code "01".
            If dtble.Rows.Count > 0 Then
                terminal = dtble.Rows(0).Item("Terminal")
            Else
                terminal = "01"
            End If

            ' The terminal code is quoted with any single quotes doubled. The same date is passed
            ' as both the start and the end of the range, formatted by stSqlDateTime.
            sql = "exec pfRpPOSDailySummary '" + terminal.Replace("'", "''") + "'," + stSqlDateTime(dtDocumentDate) + "," + stSqlDateTime(dtDocumentDate)
            Dim cmd2 As SmartSQLClientCommand = New SmartSQLClientCommand(sql)
            ' ExecuteDataSet is handed the existing ds and a table name, and its return value
            ' replaces ds. The daily summary and the company profile then sit together under the
            ' names the layout binds to.
            ds = cmd2.ExecuteDataSet(ds, "DailySummary")

            sql = "Select top 1 * from SysCompanyProfile"
            cmd2.SQL = sql
            ds = cmd2.ExecuteDataSet(ds, "SysCompanyProfile")

            rpt.RegData(ds)
            rpt.Load(strPath)
            rpt.Render(False)
            ' In this branch dtb is not read for its content. It only serves as the not-Nothing
            ' test that allows the PDF export further down.
            dtb = ds.Tables(0)

            For Each row As DataRow In SmartClientEmbeddedDB.Instance().MyMalltheStarling.MallPosReg.Rows
                SmartMallSQLClient.ReInitInstance(row("POSDatabaseConnectionString").ToString)
                If SmartLib.GetPOSTerminalConnectionStatus(row("POSDatabaseConnectionString")) Then

                    ' Each terminal renders its own copy of the same layout, using the terminal
                    ' code from its own Accsm table, again with "01" as the fallback.
                    Dim rptRef As New StiReport
                    Dim cmdTerminalRef As New SmartMallSQLClientCommand("Select top 1 Terminal from Accsm")
                    Dim dtbleTerminalRef As DataTable = cmdTerminalRef.ExecuteDataTable
                    Dim terminalRef As String
                    If dtbleTerminalRef.Rows.Count > 0 Then
                        terminalRef = dtbleTerminalRef.Rows(0).Item("Terminal")
                    Else
                        terminalRef = "01"
                    End If

                    sql = "exec pfRpPOSDailySummary '" + terminalRef.Replace("'", "''") + "'," + stSqlDateTime(dtDocumentDate) + "," + stSqlDateTime(dtDocumentDate)
                    cmdTerminalRef.SQL = sql
                    ' Clearing ds first removes the rows from the previous fill, so that rptRef
                    ' sees only this terminal's summary and profile.
                    ds.Clear()
                    ds = cmdTerminalRef.ExecuteDataSet(ds, "DailySummary")

                    sql = "Select top 1 * from SysCompanyProfile"
                    cmdTerminalRef.SQL = sql
                    ds = cmdTerminalRef.ExecuteDataSet(ds, "SysCompanyProfile")

                    rptRef.RegData(ds)
                    rptRef.Load(strPath)
                    rptRef.Render(False)

                    ' Pages are appended in MallPosReg order after the main database's pages. The
                    ' PDF therefore shows the main report first and then one block for each
                    ' terminal that passed the check.
                    For ctr As Integer = 0 To rptRef.RenderedPages.Count - 1
                        rpt.RenderedPages.Add(rptRef.RenderedPages(ctr))
                    Next
                End If
            Next
        ElseIf SmartClientEmbeddedDB.Instance().POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneF&B" Then
            Dim strPath As String = System.IO.Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\theStarling\TouchNpos\DailySummary.mrt"
            ' 86399 seconds is one second short of a day, so a document date at 00:00:00 gives a
            ' range that ends at 23:59:59 on the same day.
            Dim ToDate As DateTime = dtDocumentDate.AddSeconds(86399)
            ' This procedure call takes only the start and end of the range, with no terminal
            ' code.
            sql = "exec pfRpPOSDailySummary " + stSqlDateTime(dtDocumentDate) + "," + stSqlDateTime(ToDate)
            Dim cmd2 As SmartSQLClientCommand = New SmartSQLClientCommand(sql)
            ds = cmd2.ExecuteDataSet(ds, "DailySummary")

            sql = "Select top 1 * from SysCompanyProfile"
            cmd2.SQL = sql
            ds = cmd2.ExecuteDataSet(ds, "SysCompanyProfile")

            rpt.RegData(ds)
            rpt.Load(strPath)
            rpt.Render(False)
            dtb = ds.Tables(0)

            For Each row As DataRow In SmartClientEmbeddedDB.Instance().MyMalltheStarling.MallPosReg.Rows
                SmartMallSQLClient.ReInitInstance(row("POSDatabaseConnectionString").ToString)
                If SmartLib.GetPOSTerminalConnectionStatus(row("POSDatabaseConnectionString")) Then

                    Dim rptRef As New StiReport
                    ' Terminal databases get the same range. The command is built straight from
                    ' the SQL text, not from the sql variable.
                    Dim cmdSector As New SmartMallSQLClientCommand("exec pfRpPOSDailySummary " + stSqlDateTime(dtDocumentDate) + "," + stSqlDateTime(ToDate))
                    ds.Clear()
                    ds = cmdSector.ExecuteDataSet(ds, "DailySummary")

                    sql = "Select top 1 * from SysCompanyProfile"
                    cmdSector.SQL = sql
                    ds = cmdSector.ExecuteDataSet(ds, "SysCompanyProfile")

                    rptRef.RegData(ds)
                    rptRef.Load(strPath)
                    rptRef.Render(False)

                    For ctr As Integer = 0 To rptRef.RenderedPages.Count - 1
                        rpt.RenderedPages.Add(rptRef.RenderedPages(ctr))
                    Next
                End If
            Next
        Else
            '============ Z-Report ============
            Dim strPath As String = System.IO.Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\theStarling\POSData.mrt"
            ' In this branch the Z-report procedure, not the hourly one, supplies the report data.
            ' The same tenant ID and document date are passed as parameters.
            sql = "Exec dbo.pfMallPOSSalesIntegrationZReport @EID#s, @DocumentDate#d"
            Dim cmd2 As New SmartSQLClientCommand(sql)
            cmd2.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMalltheStarling.TenantID)
            cmd2.SetParameter("DocumentDate", dtDocumentDate)

            ' dtb is the main database's Z-report. Terminal results are folded into its first row.
            dtb = cmd2.ExecuteDataTable()

            For Each row As DataRow In SmartClientEmbeddedDB.Instance().MyMalltheStarling.MallPosReg.Rows
                SmartMallSQLClient.ReInitInstance(row("POSDatabaseConnectionString").ToString)
                If SmartLib.GetPOSTerminalConnectionStatus(row("POSDatabaseConnectionString")) Then
                    ' Z-Report

                    'merging for every terminal

                    Dim cmdZRptLoop As New SmartMallSQLClientCommand("Exec dbo.pfMallPOSSalesIntegrationZReport @EID#s, @DocumentDate#d")
                    cmdZRptLoop.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMalltheStarling.TenantID)
                    cmdZRptLoop.SetParameter("DocumentDate", dtDocumentDate)

                    Dim dtZReport As DataTable = cmdZRptLoop.ExecuteDataTable()
                    ' Only the first row of each Z-report is summed, as Double. When the main
                    ' Z-report has no row, the terminal's row is taken as it is.
                    If dtZReport.Rows.Count > 0 And dtb.Rows.Count = 0 Then
                        dtb.ImportRow(dtZReport.Rows(0))
                    ElseIf dtZReport.Rows.Count > 0 Then

                        With dtb
                            .Rows(0).BeginEdit()
                            .Rows(0).Item("NoOfTransaction") = Convert.ToDouble(.Rows(0).Item("NoOfTransaction")) + Convert.ToDouble(dtZReport.Rows(0).Item("NoOfTransaction"))
                            .Rows(0).Item("TotalSales") = Convert.ToDouble(.Rows(0).Item("TotalSales")) + Convert.ToDouble(dtZReport.Rows(0).Item("TotalSales"))
                            .Rows(0).Item("SumCash") = Convert.ToDouble(.Rows(0).Item("SumCash")) + Convert.ToDouble(dtZReport.Rows(0).Item("SumCash"))
                            .Rows(0).Item("SumCard") = Convert.ToDouble(.Rows(0).Item("SumCard")) + Convert.ToDouble(dtZReport.Rows(0).Item("SumCard"))
                            .Rows(0).Item("SumOther") = Convert.ToDouble(.Rows(0).Item("SumOther")) + Convert.ToDouble(dtZReport.Rows(0).Item("SumOther"))
                            .Rows(0).Item("SumAmount") = Convert.ToDouble(.Rows(0).Item("SumAmount")) + Convert.ToDouble(dtZReport.Rows(0).Item("SumAmount"))
                            .Rows(0).Item("SumBillDiscount") = Convert.ToDouble(.Rows(0).Item("SumBillDiscount")) + Convert.ToDouble(dtZReport.Rows(0).Item("SumBillDiscount"))
                            .Rows(0).Item("SumTax") = Convert.ToDouble(.Rows(0).Item("SumTax")) + Convert.ToDouble(dtZReport.Rows(0).Item("SumTax"))
                            .Rows(0).Item("SumTax1") = Convert.ToDouble(.Rows(0).Item("SumTax1")) + Convert.ToDouble(dtZReport.Rows(0).Item("SumTax1"))
                            .Rows(0).Item("SumCentBalance") = Convert.ToDouble(.Rows(0).Item("SumCentBalance")) + Convert.ToDouble(dtZReport.Rows(0).Item("SumCentBalance"))
                            .Rows(0).Item("SumTotalNet") = Convert.ToDouble(.Rows(0).Item("SumTotalNet")) + Convert.ToDouble(dtZReport.Rows(0).Item("SumTotalNet"))
                            .Rows(0).EndEdit()
                            ' Commits the merged first row before the next terminal's values are
                            ' added to it.
                            .AcceptChanges()
                        End With

                    End If

                End If
            Next

            ' The layout is loaded in every case, but it is bound and rendered only when dtb
            ' exists.
            rpt.Load(strPath)

            If Not IsNothing(dtb) Then
                rpt.RegData(dtb)
                rpt.Render(False)
            End If
        End If


        ' Create PDF
        Dim pdfExport As New StiPdfExportService
        ' Both output paths start from the same export directory, so the CSV and the PDF are
        ' written side by side.
        Dim strPDFFilePath As String = SmartClientEmbeddedDB.Instance.MyMalltheStarling.FileExportDirectory
        Dim strCSVFilePath As String = SmartClientEmbeddedDB.Instance.MyMalltheStarling.FileExportDirectory
        Dim strLastSuffix As String = ""

        ' Scans only the subfolders of the export directory for .txt names that contain the
        ' document date as ddMMyyyy. It keeps the highest single character found five from the
        ' end, which for a name ending in "B.txt" is "B".
        If Directory.Exists(SmartClientEmbeddedDB.Instance.MyMalltheStarling.FileExportDirectory) Then
            For Each dataFolder In Directory.GetDirectories(SmartClientEmbeddedDB.Instance.MyMalltheStarling.FileExportDirectory)
                For Each dataFile In Directory.GetFiles(dataFolder)
                    If dataFile.Contains(dtDocumentDate.ToString("ddMMyyyy")) And dataFile.Contains(".txt") Then
                        Dim strSuffix As String = dataFile.Substring((dataFile.Length - 5), 1)
                        If strLastSuffix = "" Then
                            strLastSuffix = strSuffix.ToUpper
                        ElseIf strSuffix > strLastSuffix Then
                            strLastSuffix = strSuffix.ToUpper
                        End If
                    End If
                Next
            Next
        End If

        ' Waits one second before the CSV name is stamped with the current time to the second.
        System.Threading.Thread.Sleep(1000)
        With SmartClientEmbeddedDB.Instance.MyMalltheStarling
            ' A backslash is inserted only when the directory setting lacks one, so both forms of
            ' the setting give the same file names.
            If strCSVFilePath.EndsWith("\") Then
                ' The CSV name uses the run day and time, so tenant T1 run at 14:03:07 gives
                ' T1_<run day>_140307.csv. The PDF name uses the document date, so every run for
                ' that date targets the same PDF name and a new CSV name.
                strCSVFilePath = strCSVFilePath + String.Format("{0}_{1}_{2}.csv", .TenantID, Today.ToString("yyyyMMdd"), Now.ToString("HHmmss"))
                strPDFFilePath = strPDFFilePath + String.Format("{0}_{1}_ZRPT.pdf", .TenantID, dtDocumentDate.ToString("yyyyMMdd"))
            Else
                strCSVFilePath = strCSVFilePath & "\" & String.Format("{0}_{1}_{2}.csv", .TenantID, Today.ToString("yyyyMMdd"), Now.ToString("HHmmss"))
                strPDFFilePath = strPDFFilePath + "\" + String.Format("{0}_{1}_ZRPT.pdf", .TenantID, dtDocumentDate.ToString("yyyyMMdd"))
            End If
        End With


        ' dtb is Nothing only when the chosen branch never filled it. In that case no PDF is
        ' attempted and the missing table is recorded instead.
        If Not IsNothing(dtb) Then
            Try
                pdfExport.ExportPdf(rpt, strPDFFilePath)
            Catch ex As Exception
                eMalls.Add(String.Format("Write to Pdf File {0} Failed! {1}{2}", strPDFFilePath, ex.Message, vbCrLf))
            End Try
        Else
            eMalls.Add(String.Format("Data Table(Z-Report) Not Exists! Write to Pdf File {0} Failed!{1}", strPDFFilePath, vbCrLf))
        End If


        ' Create TEXT
        Dim sb As New StringBuilder

        ' This is a day counter from the effective date, counted inclusively. The same date gives
        ' 1 and three days later gives 4. The week arguments have no effect on a Day interval.
        Dim iRowAddDays As Integer = DateDiff(DateInterval.Day, SmartClientEmbeddedDB.Instance().MyMalltheStarling.SalesSubmissionEffectiveDate, dtDocumentDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
        Dim sDelimet As String = "|"
        Dim iLoop As Integer = 0
        ' Writes one line per dt row with fields in this order: EID, DocumentDate, day counter,
        ' Hour, DocumentCount, TotalSales, GSTAmt, Discount, VoidAmount, NoPax. Each value is
        ' formatted with its own ToString.
        For Each row As DataRow In dt.Rows
            iLoop = iLoop + 1
            sb.Append(row.Item("EID").ToString)
            sb.Append(sDelimet)
            sb.Append(row.Item("DocumentDate").ToString)
            sb.Append(sDelimet)
            sb.Append(iRowAddDays.ToString)
            sb.Append(sDelimet)
            sb.Append(row.Item("Hour").ToString)
            sb.Append(sDelimet)
            sb.Append(row.Item("DocumentCount").ToString)
            sb.Append(sDelimet)
            sb.Append(row.Item("TotalSales").ToString)
            sb.Append(sDelimet)
            sb.Append(row.Item("GSTAmt").ToString)
            sb.Append(sDelimet)
            sb.Append(row.Item("Discount").ToString)
            sb.Append(sDelimet)
            sb.Append(row.Item("VoidAmount").ToString)
            sb.Append(sDelimet)
            sb.Append(row.Item("NoPax").ToString)

            ' A line break is placed only between rows, so the file has no trailing newline, and
            ' an empty dt gives an empty file.
            If Not iLoop = dt.Rows.Count Then
                sb.Append(Environment.NewLine)
            End If
        Next

        Try
            ' The file is written even when dt has no rows. The upload check below only tests that
            ' it exists.
            File.WriteAllText(strCSVFilePath, sb.ToString)
        Catch ex As Exception
            eMalls.Add(String.Format("Write to Txt file {0} Failed! {1}", strCSVFilePath, ex.Message & vbCrLf))
        End Try

        ' Upload To FTP

        With SmartClientEmbeddedDB.Instance().MyMalltheStarling
            ' The comparison is case-sensitive, so any value other than "Y" skips the upload
            ' silently.
            If .IsUploadToFtp.Equals("Y") Then
                ' Both files must exist. A missing PDF also holds back the CSV, and only a message
                ' is recorded.
                If File.Exists(strCSVFilePath) And File.Exists(strPDFFilePath) Then

                    Using fTp As New Atp.Net.Ftp
                        Try
                            fTp.Encoding = Encoding.Default
                            ' The port setting is converted to an integer, so a non-numeric value
                            ' throws and is reported through the Catch below.
                            fTp.Connect(.MallFtpAddress, Convert.ToInt32(.MallFtpPortNo), Atp.Net.SecurityMode.None)
                            fTp.Authenticate(.MallFtpUserName, .MallFtpPassword, .MallFtpUserName)
                            fTp.UploadFile(strCSVFilePath, Path.GetFileName(strCSVFilePath))
                            fTp.UploadFile(strPDFFilePath, Path.GetFileName(strPDFFilePath))
                            ' move uploaded files to sent folder
                            Dim strFilePath As String = SmartClientEmbeddedDB.Instance().MyMalltheStarling.FileExportDirectory
                            If strFilePath.EndsWith("\") Then
                            Else
                                strFilePath = strFilePath + "\"
                            End If

                            ' The files move into a sent subfolder of the export directory,
                            ' replacing files of the same name. The moves run only after both
                            ' uploads succeed, because any exception jumps to the Catch and leaves
                            ' the files where they are.
                            My.Computer.FileSystem.MoveFile(strCSVFilePath, strFilePath + "sent\" + Path.GetFileName(strCSVFilePath), True)
                            My.Computer.FileSystem.MoveFile(strPDFFilePath, strFilePath + "sent\" + Path.GetFileName(strPDFFilePath), True)
                        Catch ex As Exception
                            ' Upload failures go straight to eRsc rather than eMalls, so they
                            ' appear as their own entry, ahead of the collected ones.
                            eRsc.Add(String.Format("Sales Files Not Able to Upload to Mall Ftp. {0}{1}", ex.Message, vbCrLf))
                        Finally
                            ' Disconnect runs even when Connect or Authenticate failed.
                            fTp.Disconnect()
                        End Try
                    End Using
                Else
                    eMalls.Add(String.Format("Sales Is Not Uploaded! Text File or PDF File Not Exists!{0}", vbCrLf))
                End If
            End If
        End With

        Try
            Dim tranMall As New StringBuilder
            With tranMall
                ' One log row per document date. The first run inserts it, and later runs for the
                ' same date only refresh the last process date and time.
                .AppendLine("IF NOT EXISTS (Select 1 From dbo.AcMallProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN")
                .AppendLine("INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime)")
                .AppendLine(" VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t)")
                .AppendLine("END")
                .AppendLine("ELSE BEGIN")
                .AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t WHERE DocumentDate = @DocumentDate#d ")
                .AppendLine("END")
            End With
            Dim cmdLog As New SmartSQLClientCommand(tranMall.ToString)
            cmdLog.SetParameter("DocumentDate", dtDocumentDate)
            cmdLog.SetParameter("LastProcessDate", Now.Date)
            cmdLog.SetParameter("LastProcessTime", Now)
            ' eMalls is passed to the command, and the Catch adds its own message only for
            ' exceptions that escape it.
            cmdLog.ExecuteNonQueryCommand(eMalls)
        Catch ex As Exception
            eMalls.Add("Unable to export sales." + vbCrLf + ex.Message)
        End Try

        ' All collected messages are joined into one eRsc entry, and nothing is added when every
        ' step succeeded.
        If eMalls.Count > 0 Then
            eRsc.Add(eMalls.Text + vbCrLf)
        End If
    End Sub

    ''' <summary>
    ''' Re-initialises SmartSQLClient with the given connection string and returns the result of its
    ''' TestConnection. StartProcess uses SmartLib.GetPOSTerminalConnectionStatus for its terminal
    ''' checks.
    ''' </summary>
    Private Function GetPOSTerminalConnectionStatus(ByVal strConnectionString As String) As Boolean
        Dim xOk As Boolean = False
        SmartSQLClient.ReInitInstance(strConnectionString)
        If SmartSQLClient.Instance().TestConnection = True Then
            xOk = True
        Else
            xOk = False
        End If
        Return xOk
    End Function

    ''' <summary>
    ''' Creates the hourly and Z-report procedures from script files chosen by POSProduct: the
    ''' SmartPOS scripts, the _TouchNPOS scripts for the three matching names, or the general
    ''' scripts otherwise. The two scripts run in separate Try blocks, so a failure in the first
    ''' still lets the second run.
    ''' </summary>
    Public Overrides Sub CreateProcedure()
        Dim err As New SmartAccErrMsgList
        'using POS sql script
        Try
            Dim sqlInstance As New SmartSQLClientCommand(String.Empty)
            Dim Script As String = String.Empty
            If (SmartClientEmbeddedDB.Instance().POSProduct = "Smart POS") Then
                Script = Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\theStarling\SmartPOS\pfMallPOSSalesIntegration.sql"

            ElseIf (SmartClientEmbeddedDB.Instance().POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneF&B") Then
                Script = Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\theStarling\TouchPOS\pfMallPOSSalesIntegration_TouchNPOS.sql"

            Else
                Script = Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\theStarling\TouchPOS\pfMallPOSSalesIntegration.sql"

            End If
            Dim rc As Boolean
            Dim oError As Exception
            ' A missing script file is skipped without any message.
            If File.Exists(Script) Then
                ' GO is a batch separator and not a T-SQL statement. Splitting on GO at the start
                ' of any line, in any case, lets each batch be sent on its own.
                Dim r As New Regex("^GO", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                Dim sqls() As String = r.Split(File.ReadAllText(Script))
                Dim ocErr As New SmartAccErrMsgList

                For Each strSql As String In sqls
                    sqlInstance.SQL = strSql
                    Try
                        ' Batches run through SmartSQLClient.Instance() directly, while
                        ' sqlInstance only receives the text.
                        SmartSQLClient.Instance().ExecuteNonQuery(strSql)
                    Catch ex As Exception
                        oError = ex
                        rc = True
                        ' Stops at the first failing batch, so later batches are not run. The
                        ' exception does not reach the outer Catch; it is shown after the loop.
                        Exit For
                    End Try
                Next
                ' A message is shown only when a batch threw, and it carries the full exception
                ' text.
                If rc Then MessageBox.Show(oError.ToString, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            err.Add(ex.ToString)
            MessageBox.Show(err.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        'using POS sql script for Z-Report
        Try
            ' Same steps as the block above, using the Z-report scripts, and it runs whatever
            ' happened there.
            Dim sqlInstance As New SmartSQLClientCommand(String.Empty)
            Dim Script As String = String.Empty
            If (SmartClientEmbeddedDB.Instance().POSProduct = "Smart POS") Then
                Script = Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\theStarling\SmartPOS\pfMallPOSSalesIntegrationZReport.sql"

            ElseIf (SmartClientEmbeddedDB.Instance().POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneF&B") Then
                Script = Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\theStarling\TouchPOS\pfMallPOSSalesIntegrationZReport_TouchNPOS.sql"

            Else
                Script = Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\theStarling\TouchPOS\pfMallPOSSalesIntegrationZReport.sql"

            End If
            Dim rc As Boolean
            Dim oError As Exception
            If File.Exists(Script) Then
                Dim r As New Regex("^GO", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                Dim sqls() As String = r.Split(File.ReadAllText(Script))
                Dim ocErr As New SmartAccErrMsgList

                For Each strSql As String In sqls
                    sqlInstance.SQL = strSql
                    Try
                        SmartSQLClient.Instance().ExecuteNonQuery(strSql)
                    Catch ex As Exception
                        oError = ex
                        rc = True
                        Exit For
                    End Try
                Next
                If rc Then MessageBox.Show(oError.ToString, "Failed to execute CreateProcedure(for Z-Report)", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            err.Add(ex.ToString)
            MessageBox.Show(err.Text, "Failed to execute CreateProcedure(for Z-Report)", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Runs the same scripts, chosen and split the same way as in CreateProcedure, through
    ''' SmartMallSQLClientCommand, the command type StartProcess uses for terminal databases after
    ''' ReInitInstance.
    ''' </summary>
    Public Sub CreateProcedureForPOSTerminal()
        Dim err As New SmartAccErrMsgList
        'using POS sql script
        Try
            Dim sqlInstance As New SmartMallSQLClientCommand(String.Empty)
            Dim Script As String = String.Empty
            If (SmartClientEmbeddedDB.Instance().POSProduct = "Smart POS") Then
                Script = Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\theStarling\SmartPOS\pfMallPOSSalesIntegration.sql"

            ElseIf (SmartClientEmbeddedDB.Instance().POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneF&B") Then
                Script = Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\theStarling\TouchPOS\pfMallPOSSalesIntegration_TouchNPOS.sql"

            Else
                Script = Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\theStarling\TouchPOS\pfMallPOSSalesIntegration.sql"

            End If

            If File.Exists(Script) Then
                Dim r As New Regex("^GO", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                Dim sqls() As String = r.Split(File.ReadAllText(Script))
                Dim ocErr As New SmartAccErrMsgList
                Dim rc As Boolean
                Dim oError As Exception
                For Each strSql As String In sqls
                    sqlInstance.SQL = strSql
                    Try
                        ' Whatever ExecuteNonQueryCommand adds to ocErr is shown after the loop.
                        ' An exception it throws stops the loop without producing a message of its
                        ' own.
                        sqlInstance.ExecuteNonQueryCommand(ocErr)
                    Catch ex As Exception
                        oError = ex
                        rc = True
                        Exit For
                    End Try

                Next
                If ocErr.Count > 0 Then MessageBox.Show(ocErr.Text, "Failed to execute POS Terminal CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            err.Add(ex.ToString)
            MessageBox.Show(err.Text, "Failed to execute POS Terminal CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        'using POS sql script for Z-Report
        Try
            ' Z-report counterpart of the block above, independent of its outcome.
            Dim sqlInstance As New SmartMallSQLClientCommand(String.Empty)
            Dim Script As String = String.Empty
            If (SmartClientEmbeddedDB.Instance().POSProduct = "Smart POS") Then
                Script = Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\theStarling\SmartPOS\pfMallPOSSalesIntegrationZReport.sql"

            ElseIf (SmartClientEmbeddedDB.Instance().POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneF&B") Then
                Script = Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\theStarling\TouchPOS\pfMallPOSSalesIntegrationZReport_TouchNPOS.sql"

            Else
                Script = Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\theStarling\TouchPOS\pfMallPOSSalesIntegrationZReport.sql"

            End If

            If File.Exists(Script) Then
                Dim r As New Regex("^GO", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                Dim sqls() As String = r.Split(File.ReadAllText(Script))
                Dim ocErr As New SmartAccErrMsgList
                Dim rc As Boolean
                Dim oError As Exception
                For Each strSql As String In sqls
                    sqlInstance.SQL = strSql
                    Try
                        sqlInstance.ExecuteNonQueryCommand(ocErr)
                    Catch ex As Exception
                        oError = ex
                        rc = True
                        Exit For
                    End Try

                Next
                If ocErr.Count > 0 Then MessageBox.Show(ocErr.Text, "Failed to execute POS Terminal CreateProcedure(for Z-Report)", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            err.Add(ex.ToString)
            MessageBox.Show(err.Text, "Failed to execute POS Terminal CreateProcedure(for Z-Report)", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a quoted date-time literal without zero padding. Month 3, day 5 at 09:05:00 gives
    ''' "-3-5 9:5:0" after the year. Only the year, month, day, hour, minute and second are kept.
    ''' </summary>
    Public Function stSqlDateTime(ByVal dDate As DateTime) As String
        Return "'" & dDate.Year.ToString & "-" & dDate.Month.ToString & "-" & dDate.Day.ToString & " " & dDate.Hour.ToString & ":" & dDate.Minute.ToString & ":" & dDate.Second.ToString & "'"
    End Function
End Class
