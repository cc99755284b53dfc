' Builds a weekly sales text file for the brand outlet, can upload it over SFTP, and records which
' days were processed. StartProcess runs a stored procedure over a seven-day window. It then
' chooses a control reference: the one logged for the same report number if there is one,
' otherwise the stored counter plus one. It writes five kinds of record to the export directory:
' message start, header, one detail per sales row, trailer and message end. When the reference is
' new it saves the counter and a log row to two XML files. If uploading is switched on, it sends
' the file and moves it into a sent subfolder, then upserts one process-log row per day. The
' settings object on SmartClientEmbeddedDB.Instance() is the state every step reads.
' CreateProcedure and CreateProcedureForPOSTerminal install that stored procedure from a script
' file chosen by POS product, each through a different SQL client.
Imports ComponentPro.Net

''' <summary>
''' Builds the weekly Valmebex sales text file, can upload it over SFTP, and records each day it
''' covered.
''' </summary>
Public Class SubmitBrandOutletSalesValmebex
    Inherits SubmitSalesBased

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Sub StartProcess(ByVal dtStartDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        Dim rscSalesDataErr As New SmartAccErrMsgList
        ' The window includes both ends, so it covers seven days: a start on a Monday gives an end
        ' on the following Sunday.
        Dim dtEndDocDate As Date = dtStartDocumentDate.AddDays(6)
        Dim cmdGetSales As New SmartSQLClientCommand("Exec dbo.pfMallBrandOutletPOSSalesIntegration @StaDocumentDate#d, @EndDocumentDate#d")
        cmdGetSales.SetParameter("StaDocumentDate", dtStartDocumentDate)
        cmdGetSales.SetParameter("EndDocumentDate", dtEndDocDate)
        Dim dtSales As DataTable = cmdGetSales.ExecuteDataTable()

        ' If dtSales is Nothing, reading Rows throws, the message goes into eRsc and the method
        ' stops. An empty table does not stop it, so a file with a header, a trailer and no detail
        ' lines is still written.
        Try
            If dtSales.Rows.Count <= 0 Then
            End If
        Catch ex As Exception
            eRsc.Add(String.Format("Unable to generate sales data." & vbNewLine & "{0}", ex.Message))
            Return
        End Try

        'process message id (control reference)
        Dim strSalesDocumentCode As String = String.Empty
        Dim strSalesReportNumber As String = String.Empty
        Dim objMsg As Valmebex01_MSG 'msg
        Dim objHdr As Valmebex02_HDR 'hdr
        Dim objDtl As Valmebex03_DTL 'dtl
        Dim objTrl As Valmebex04_TRL 'trl
        Dim objEnd As Valmebex05_END 'end

        ' Six digits of start date, a "T", then six digits of end date, 13 characters in all. The
        ' same window always gives the same report number, which is the key used to find an
        ' earlier control reference in the log.
        strSalesReportNumber = dtStartDocumentDate.ToString("yyMMdd") & "T" & dtEndDocDate.ToString("yyMMdd") 'yymmddTyymmdd
        Dim bIsInsertNewControlRef As Boolean = True
        Dim dsAccSetting As DataSet

        'new logic to allow same sales to use same control reference
        strSalesDocumentCode = SmartClientEmbeddedDB.Instance().MyBrandOutletValmebex.AutoRunningNo
        dsAccSetting = New DataSet
        Try
            ' If the log file is missing or unreadable, ReadXml throws and the error is shown in a
            ' message box. bIsInsertNewControlRef stays True, so a new reference is taken. The
            ' tables read here are used again further down, when the new log row is added.
            dsAccSetting.ReadXml(SmartClientEmbeddedDB.Instance().DatasetFile_BrandOutlet_Valmebex)
            If dsAccSetting.Tables.IndexOf("BrandOutlet_Valmebex_Log") < 0 Then
                bIsInsertNewControlRef = True
            Else
                Dim iDrCount As Integer
                For iDrCount = 0 To dsAccSetting.Tables("BrandOutlet_Valmebex_Log").Rows.Count - 1
                    With dsAccSetting.Tables("BrandOutlet_Valmebex_Log")
                        ' The cell is compared as text with the report number, and the loop stops
                        ' at the first match, so if duplicate rows exist the earliest one decides
                        ' the reused reference.
                        If .Rows(iDrCount)("SalesReportNumber") = strSalesReportNumber Then
                            bIsInsertNewControlRef = False
                            strSalesDocumentCode = .Rows(iDrCount)("AutoRunningNo")
                            Exit For
                        End If
                    End With
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error Reading Auto Running Number Log!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dsAccSetting.Dispose()
        End Try


        If bIsInsertNewControlRef Then
            ' The counter is parsed as a 16-bit integer, so a stored "41" gives 42, and values
            ' above 32767 cannot be parsed. An empty or non-numeric counter throws here, outside
            ' any Try, and the exception leaves StartProcess.
            Dim dbAutoNum As Integer = Convert.ToInt16(SmartClientEmbeddedDB.Instance().MyBrandOutletValmebex.AutoRunningNo) + 1
            strSalesDocumentCode = dbAutoNum.ToString
        End If

        '01
        Dim strSingleAP As String = SmartClientEmbeddedDB.Instance().MyBrandOutletValmebex.FileExportDirectory 'single administrative provider ('SingeAP' obtained from Setup Screen)

        System.Threading.Thread.Sleep(500)

        With SmartClientEmbeddedDB.Instance().MyBrandOutletValmebex
            ' Both branches give exactly one backslash before the file name
            ' SALESO_<SoldToID>_<ShipToID>_<start yyyyMMdd>_<end yyyyMMdd>.txt. Running the same
            ' window again produces the same path, and the write below overwrites that file.
            If strSingleAP.EndsWith("\") Then
                strSingleAP += String.Format("{0}_{1}_{2}_{3}_{4}.txt", "SALESO", .SoldToID, .ShipToID, dtStartDocumentDate.ToString("yyyyMMdd"), dtEndDocDate.ToString("yyyyMMdd"))
            Else
                strSingleAP += "\" & String.Format("{0}_{1}_{2}_{3}_{4}.txt", "SALESO", .SoldToID, .ShipToID, dtStartDocumentDate.ToString("yyyyMMdd"), dtEndDocDate.ToString("yyyyMMdd"))
            End If
        End With

        ' Each record's Result is added with AppendLine, so the file has one record per line in
        ' the order built below.
        Dim strMsg As New Text.StringBuilder

        'Build "BeginMessage" structure
        objMsg = New Valmebex01_MSG
        With objMsg
            .TradingPartnerILN = SmartClientEmbeddedDB.Instance().MyBrandOutletValmebex.TradingPartnerILN  ' sender 
            .ValmebexILN = SmartClientEmbeddedDB.Instance().MyBrandOutletValmebex.ValmebexILN 'Common Code for all Mall
            .ControlReference = strSalesDocumentCode 'SalesDocumentID + outlet code
            ' Preparation date and time come from the clock when the file is built. A rerun of the
            ' same window keeps its control reference but carries a new timestamp.
            .MsgPreparationDate = Now.ToString("yyyyMMdd")
            .MsgPreparationTime = Now.ToString("HHmm")
        End With
        strMsg.AppendLine(objMsg.Result)

        'Build "PurchaseOrderHeader" structure
        objHdr = New Valmebex02_HDR
        With objHdr
            .CustomerLocationID = SmartClientEmbeddedDB.Instance().MyBrandOutletValmebex.SoldToID
            .SalesLocationID = SmartClientEmbeddedDB.Instance().MyBrandOutletValmebex.ShipToID
            .SalesReportNumber = strSalesReportNumber
            ' The header's report date is the last day of the window, not the start.
            .SalesReportDate = dtEndDocDate.ToString("yyyyMMdd")
        End With
        strMsg.AppendLine(objHdr.Result)

        'Build "PurchaseOrderDetail" structure (one line per sales row)
        objDtl = New Valmebex03_DTL
        ' One detail object is reused for every row. All five fields are reassigned before each
        ' Result, so no value carries over from the row before. The column names must exist in the
        ' stored procedure's result, or the row indexer throws.
        With objDtl
            If dtSales.Rows.Count > 0 Then
                Dim dr As DataRow
                For Each dr In dtSales.Rows
                    .LineItemNo = dr("NewRowNo").ToString
                    .ProductNumber = dr("Barcode").ToString
                    .Quantity = dr("UomQty").ToString
                    .SalesValue = dr("ItemTotalWGST").ToString
                    .SalesPrice = dr("PriceWGST").ToString
                    strMsg.AppendLine(objDtl.Result)
                Next
            End If
        End With

        'Build "PurchaseOrderTrailer" structure
        objTrl = New Valmebex04_TRL
        With objTrl
            ' For example, 10 sales rows give a count of 12: the header, ten details and this
            ' trailer. The message start and end records are not counted.
            .RecordCount = dtSales.Rows.Count + 2 'total records (include hdr, dtl, trl)
            .SalesReportNumber = strSalesReportNumber
            strMsg.AppendLine(objTrl.Result)
        End With

        'Build "MessageEnd" structure
        objEnd = New Valmebex05_END
        With objEnd
            ' The file holds exactly one message, and this record repeats the control reference
            ' from the message start so the two ends match.
            .MessageCount = 1
            .ControlReference = strSalesDocumentCode
            strMsg.AppendLine(objEnd.Result)
        End With

        Try
            ' If the write fails, the Catch below skips both the counter save and the log row, so
            ' the next run takes the same new number again.
            System.IO.File.WriteAllText(strSingleAP, strMsg.ToString)

            ' Only a new reference is persisted. When a logged reference was reused, neither XML
            ' file is changed.
            If bIsInsertNewControlRef Then
                Dim dsAccSet As New DataSet
                Try
                    ' The in-memory setting is updated before the XML save, so later runs in this
                    ' session see the new counter even if the save fails.
                    SmartClientEmbeddedDB.Instance().MyBrandOutletValmebex.AutoRunningNo = strSalesDocumentCode
                    dsAccSet.ReadXml(SmartClientEmbeddedDB.Instance().DatasetFile)
                    Dim dtAccMallBrandOutletValmebex As DataTable = dsAccSet.Tables("AcBrandOutletValmebex")
                    ' The counter lives in the first row of AcBrandOutletValmebex, so that table
                    ' needs at least one row.
                    dtAccMallBrandOutletValmebex.Rows(0)("AutoRunningNo") = strSalesDocumentCode
                    dsAccSet.AcceptChanges()
                    ' WriteXml rewrites the whole settings file from the dataset just read, with
                    ' only the counter cell changed.
                    dsAccSet.WriteXml(SmartClientEmbeddedDB.Instance().DatasetFile)
                Catch ex As Exception
                    MessageBox.Show(ex.ToString, "Error Update Auto Running Number!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    dsAccSet.Dispose()
                End Try

                Try
                    ' If the log table was absent, or the earlier read failed, it is created here
                    ' with two string columns. The log file is then rewritten with whatever the
                    ' dataset holds.
                    If dsAccSetting.Tables.IndexOf("BrandOutlet_Valmebex_Log") < 0 Then
                        Dim dtNew As New DataTable("BrandOutlet_Valmebex_Log")
                        dsAccSetting.Tables.Add(dtNew)
                        dtNew.Columns.Add(New DataColumn("AutoRunningNo", Type.GetType("System.String")))
                        dtNew.Columns.Add(New DataColumn("SalesReportNumber", Type.GetType("System.String")))

                        Dim drNew As DataRow = dtNew.NewRow()
                        drNew("AutoRunningNo") = strSalesDocumentCode
                        drNew("SalesReportNumber") = strSalesReportNumber
                        dtNew.Rows.Add(drNew)

                        dtNew.AcceptChanges()
                        dsAccSetting.AcceptChanges()
                        dsAccSetting.WriteXml(SmartClientEmbeddedDB.Instance().DatasetFile_BrandOutlet_Valmebex)
                    Else
                        With dsAccSetting.Tables("BrandOutlet_Valmebex_Log")
                            Dim drNew As DataRow = .NewRow()
                            drNew("AutoRunningNo") = strSalesDocumentCode
                            drNew("SalesReportNumber") = strSalesReportNumber
                            .Rows.Add(drNew)
                            dsAccSetting.AcceptChanges()
                            dsAccSetting.WriteXml(SmartClientEmbeddedDB.Instance().DatasetFile_BrandOutlet_Valmebex)
                        End With
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.ToString, "Error Update Auto Running Number Log!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    dsAccSetting.Dispose()
                End Try

            End If
        Catch ex As Exception
            eRsc.Add(String.Format("File {0} unable to export txt file. {1}", strSingleAP, ex.Message))
        End Try

        Dim strSFtpRemoteScriptName As String = SmartClientEmbeddedDB.Instance().MyBrandOutletValmebex.BrandOutletSFtpRemotePath
        ' Adds a trailing "/" only to a non-empty remote path. An empty setting leaves the remote
        ' target as the bare file name.
        If strSFtpRemoteScriptName <> "" Then
            If strSFtpRemoteScriptName.EndsWith("/") = False Then
                strSFtpRemoteScriptName += "/"
            End If
        End If

        'Upload final file to Mall SFtp
        With SmartClientEmbeddedDB.Instance().MyBrandOutletValmebex
            ' The flag must equal "Y" exactly, with the same case; any other value skips both the
            ' upload and the move.
            If .IsUploadToSFtp.Equals("Y") Then

                If IO.File.Exists(strSingleAP) Then
                    Using sFtp As New Sftp
                        Try
                            sFtp.Encoding = System.Text.Encoding.Default
                            ' The port is stored as text and converted here. A non-numeric value
                            ' throws inside the Try and is reported to eRsc, like connect, login
                            ' or upload failures.
                            sFtp.Connect(.BrandOutletSFtpAddress, Convert.ToInt32(.BrandOutletSFtpPortNo))
                            sFtp.Authenticate(.BrandOutletSFtpUserName, .BrandOutletSFtpPassword)
                            sFtp.UploadFile(strSingleAP, strSFtpRemoteScriptName & System.IO.Path.GetFileName(strSingleAP))

                            'If upload success, move the file to the export directory's sent folder
                            Dim strMallAPFilePath As String = SmartClientEmbeddedDB.Instance().MyBrandOutletValmebex.FileExportDirectory

                            If strMallAPFilePath.EndsWith("\") = False Then
                                strMallAPFilePath += "\"
                            End If


                            ' The move happens only after the upload call returns without error,
                            ' so files left in the export directory are the ones not yet sent. An
                            ' existing file of the same name in "sent" is overwritten.
                            My.Computer.FileSystem.MoveFile(strSingleAP, strMallAPFilePath & "sent\" & IO.Path.GetFileName(strSingleAP), True)
                        Catch ex As Exception
                            eRsc.Add(String.Format("File {0} unable to upload to Mall SFtp. {1}{2}", strSingleAP, ex.Message, vbNewLine))
                        Finally
                            ' The Finally runs even when Connect itself failed.
                            sFtp.Disconnect()
                        End Try
                    End Using
                End If
            End If
        End With

        Try
            Dim strSQL As New System.Text.StringBuilder
            Dim dtCurProcDate As Date = dtStartDocumentDate
            ' One upsert per day, seven in all, whether or not the file was written or uploaded.
            ' Each run sets LastProcessDate to today's date and LastProcessTime to the full
            ' current time. Per-command errors go into rscSalesDataErr through
            ' ExecuteNonQueryCommand.
            While dtCurProcDate <= dtEndDocDate
                strSQL.Clear()
                With strSQL
                    .AppendLine("IF NOT EXISTS (Select 1 From dbo.AcMallBrandOutletProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN")
                    .AppendLine("INSERT INTO dbo.AcMallBrandOutletProcessLog(DocumentDate, LastProcessDate, LastProcessTime)")
                    .AppendLine(" VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t)")
                    .AppendLine("END")
                    .AppendLine("ELSE BEGIN")
                    .AppendLine("UPDATE AcMallBrandOutletProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t WHERE DocumentDate = @DocumentDate#d ")
                    .AppendLine("END")
                End With


                Dim cmdProcessMallLog As New SmartSQLClientCommand(strSQL.ToString)
                With cmdProcessMallLog
                    .SetParameter("DocumentDate", dtCurProcDate)
                    .SetParameter("LastProcessDate", Now.Date)
                    .SetParameter("LastProcessTime", Now)
                    .ExecuteNonQueryCommand(rscSalesDataErr)
                End With
                dtCurProcDate = dtCurProcDate.AddDays(1)
            End While
        Catch ex As Exception
            rscSalesDataErr.Add("Unable to export sales." & vbNewLine & ex.Message)
        End Try

        ' Database errors gathered in the loop are added to the caller's list as a single entry.
        If rscSalesDataErr.Count > 0 Then
            eRsc.Add(rscSalesDataErr.Text)
        End If

    End Sub

    ''' <summary>
    ''' Chooses a script by exact, case-sensitive match on POSProduct; any other product gets the
    ''' default TouchPOS script. If the file does not exist, nothing runs and no message appears.
    ''' The text is split wherever a line starts with GO in any case, and the pieces run in order
    ''' through SmartSQLClient. The loop stops at the first failure and shows it in a message box,
    ''' so statements after a failed batch are not run.
    ''' </summary>
    Public Overrides Sub CreateProcedure()
        Dim rsc As New SmartAccErrMsgList
        Try
            Dim bHasError As Boolean = False
            Dim cmdRunScript As New SmartSQLClientCommand(String.Empty)
            Dim strFileName As String = String.Empty

            If SmartClientEmbeddedDB.Instance().POSProduct = "Smart POS" Then
                strFileName = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\BrandOutletScript\Valmebex\SmartPOS\pfMallBrandOutletPOSSalesIntegration.sql"

            ElseIf SmartClientEmbeddedDB.Instance().POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneF&B" Then
                strFileName = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\BrandOutletScript\Valmebex\TouchPOS\pfMallBrandOutletPOSSalesIntegration_TouchNPOS.sql"

            Else
                strFileName = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\BrandOutletScript\Valmebex\TouchPOS\pfMallBrandOutletPOSSalesIntegration.sql"

            End If


            If IO.File.Exists(strFileName) = True Then
                ' The pattern matches at the start of any line that begins with those two letters,
                ' so other script lines must not start with them. Only the letters are removed;
                ' the rest of that line stays at the head of the next batch.
                Dim reGoWord As New System.Text.RegularExpressions.Regex("^GO", System.Text.RegularExpressions.RegexOptions.Multiline Or System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Dim aryScript() As String = reGoWord.Split(IO.File.ReadAllText(strFileName))
                Dim rscRunScriptErr As New SmartAccErrMsgList
                Dim strCommand As String

                For Each strCommand In aryScript
                    cmdRunScript.SQL = strCommand
                    Try
                        SmartSQLClient.Instance().ExecuteNonQuery(strCommand)
                    Catch ex As Exception
                        bHasError = True
                        rsc.Add(ex.ToString)
                        MessageBox.Show(rsc.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit For
                    End Try
                Next
            End If

        Catch ex As Exception
            rsc.Add(ex.ToString)
            MessageBox.Show(rsc.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same script choice and batch splitting as CreateProcedure, but every batch runs through
    ''' SmartMallSQLClient instead of SmartSQLClient, and error messages carry this method's name.
    ''' </summary>
    Public Sub CreateProcedureForPOSTerminal()

        Dim rsc As New SmartAccErrMsgList
        Try
            Dim bHasError As Boolean = False
            Dim cmdRunScript As New SmartMallSQLClientCommand(String.Empty)
            Dim strFileName As String = String.Empty

            If SmartClientEmbeddedDB.Instance().POSProduct = "Smart POS" Then
                strFileName = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\BrandOutletScript\Valmebex\SmartPOS\pfMallBrandOutletPOSSalesIntegration.sql"

            ElseIf SmartClientEmbeddedDB.Instance().POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneF&B" Then
                strFileName = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\BrandOutletScript\Valmebex\TouchPOS\pfMallBrandOutletPOSSalesIntegration_TouchNPOS.sql"

            Else
                strFileName = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\BrandOutletScript\Valmebex\TouchPOS\pfMallBrandOutletPOSSalesIntegration.sql"

            End If


            If IO.File.Exists(strFileName) = True Then
                Dim reGoWord As New System.Text.RegularExpressions.Regex("^GO", System.Text.RegularExpressions.RegexOptions.Multiline Or System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Dim aryScript() As String = reGoWord.Split(IO.File.ReadAllText(strFileName))
                Dim rscRunScriptErr As New SmartAccErrMsgList
                Dim strCommand As String

                For Each strCommand In aryScript
                    cmdRunScript.SQL = strCommand
                    Try
                        SmartMallSQLClient.Instance().ExecuteNonQuery(strCommand)
                    Catch ex As Exception
                        bHasError = True
                        rsc.Add(ex.ToString)
                        MessageBox.Show(rsc.Text, "Failed to execute CreateProcedureForPOSTerminal", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit For
                    End Try
                Next
            End If

        Catch ex As Exception
            rsc.Add(ex.ToString)
            MessageBox.Show(rsc.Text, "Failed to execute CreateProcedureForPOSTerminal", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Calls ReInitInstance with the given connection string, then returns the result of
    ''' TestConnection on SmartSQLClient.Instance(). The If/Else only copies that Boolean into
    ''' bIsConnect.
    ''' </summary>
    Private Function GetPOSTerminalConnectionStatus(ByVal strConnectionString As String) As Boolean
        Dim bIsConnect As Boolean = False

        SmartSQLClient.ReInitInstance(strConnectionString)

        If SmartSQLClient.Instance().TestConnection() = True Then
            bIsConnect = True
        Else
            bIsConnect = False
        End If

        Return bIsConnect
    End Function

End Class
