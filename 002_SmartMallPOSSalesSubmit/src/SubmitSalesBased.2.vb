Public Class SubmitSalesEastCoastMall
    Inherits SubmitSalesBased

    Public Overrides Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        Dim errList As New SmartAccErrMsgList
        Dim cmd As New SmartSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
        cmd.SetParameter("EID", SmartClientEmbeddedDB.Instance().MyMallEastCoastMall.TenantID)
        cmd.SetParameter("DocumentDate", dtDocumentDate)
        Dim exportSales As DataTable = cmd.ExecuteDataTable()

        Dim dsFile As New DataSet
        Try
            dsFile.ReadXml(SmartClientEmbeddedDB.Instance().DatasetFile)
            SmartClientEmbeddedDB.Instance().MyMallEastCoastMall.AutoRunningNo = dsFile.Tables("AcMallEastCoastMall").Rows(0).Item("AutoRunningNo").ToString
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error Get last Running Number!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dsFile.Dispose()
        End Try

        Dim str As String
        Dim lastCount As String
        If SmartClientEmbeddedDB.Instance().MyMallEastCoastMall.AutoRunningNo.ToString = "999" Then
            SmartClientEmbeddedDB.Instance().MyMallEastCoastMall.AutoRunningNo = ""
        End If
        If SmartClientEmbeddedDB.Instance().MyMallEastCoastMall.AutoRunningNo.ToString = "" Then
            str = "0"
            lastCount = Right("00" & str, 3)
        Else
            Dim intInc As Integer
            intInc = Convert.ToInt16(SmartClientEmbeddedDB.Instance().MyMallEastCoastMall.AutoRunningNo) + 1
            str = intInc.ToString
            lastCount = Right("00" & Convert.ToInt16(SmartClientEmbeddedDB.Instance().MyMallEastCoastMall.AutoRunningNo) + 1, 3)
        End If

        Dim filePath As String = SmartClientEmbeddedDB.Instance().MyMallEastCoastMall.FileExportDirectory
        Dim locM As MallEastCoastMall = SmartClientEmbeddedDB.Instance().MyMallEastCoastMall
        If filePath.EndsWith("\") Then
            filePath += String.Format("D{0}.{1}.txt", locM.TenantID, lastCount)
        Else
            filePath += "\" + String.Format("D{0}.{1}.txt", locM.TenantID, lastCount)
        End If
        locM = Nothing

        Dim headerDetailLine As New Text.StringBuilder
        headerDetailLine.Append("D")   'Column 1
        headerDetailLine.Append(exportSales.Rows(0).Item("EID").ToString)
        headerDetailLine.Append(exportSales.Rows(0).Item("DocumentDate").ToString)
        headerDetailLine.Append(Right("0000000" & exportSales.Rows(0).Item("TotalSales").ToString, 11))

        Try
            My.Computer.FileSystem.WriteAllText(filePath, headerDetailLine.ToString, False)

            Dim dsExportFile As New DataSet
            Dim dtExport As DataTable
            Try
                dsExportFile.ReadXml(SmartClientEmbeddedDB.Instance().DatasetFile)
                dtExport = dsExportFile.Tables("AcMallEastCoastMall")
                dtExport.Rows(0).Item("AutoRunningNo") = str
                dsExportFile.AcceptChanges()
                dsExportFile.WriteXml(SmartClientEmbeddedDB.Instance().DatasetFile)
                dtExport = Nothing
            Catch ex As Exception
                MessageBox.Show(ex.ToString, "Error Update Auto Running Number!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                dsExportFile.Dispose()
            End Try

            'Ftp
            Dim locMall As MallEastCoastMall = SmartClientEmbeddedDB.Instance().MyMallEastCoastMall
            If locMall.IsUploadToFtp.Equals("Y") Then
                If IO.File.Exists(filePath) Then
                    Using ftp As New Atp.Net.Ftp
                        Try
                            ftp.Encoding = System.Text.Encoding.Default
                            ftp.Connect(locMall.MallFtpAddress, Convert.ToInt32(locMall.MallFtpPortNo), Atp.Net.SecurityMode.None)
                            ftp.Authenticate(locMall.MallFtpUserName, locMall.MallFtpPassword, locMall.MallFtpUserName)
                            ftp.UploadFile(filePath, IO.Path.GetFileName(filePath))

                            Dim trexPath As String = SmartClientEmbeddedDB.Instance().MyMallEastCoastMall.FileExportDirectory
                            If trexPath.EndsWith("\") Then
                            Else
                                trexPath += "\"
                            End If
                            My.Computer.FileSystem.MoveFile(filePath, trexPath + "sent\" + IO.Path.GetFileName(filePath), True)
                        Catch ex As Exception
                            eRsc.Add(String.Format("File {0} unable to upload to Mall Ftp. {1}{2}", filePath, ex.Message, vbCrLf))
                        Finally
                            ftp.Disconnect()
                        End Try
                    End Using
                End If
            End If
            locMall = Nothing

            Dim updProcessLogSQL As New Text.StringBuilder
            With updProcessLogSQL
                .AppendLine("IF NOT EXISTS (Select 1 From dbo.AcMallProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN")
                .AppendLine("INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime)")
                .AppendLine(" VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t)")
                .AppendLine("END")
                .AppendLine("ELSE BEGIN")
                .AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t WHERE DocumentDate = @DocumentDate#d ")
                .AppendLine("END")
            End With

            Dim updateLogCmd As New SmartSQLClientCommand(updProcessLogSQL.ToString)
            For Each dr As DataRow In exportSales.Rows
                With updateLogCmd
                    .SetParameter("DocumentDate", dtDocumentDate)
                    .SetParameter("LastProcessDate", Now.Date)
                    .SetParameter("LastProcessTime", Now)
                    .ExecuteNonQueryCommand(errList)
                End With
            Next
        Catch ex As Exception
            errList.Add("Unable to export sales." + vbCrLf + ex.Message)
        End Try


        If errList.Count > 0 Then
            eRsc.Add(errList.Text)
        End If
    End Sub

    'Mall API Sql
    Public Overrides Sub CreateProcedure()
        Dim errList As New SmartAccErrMsgList
        Try
            Dim sqlComm As New SmartSQLClientCommand(String.Empty)
            Dim scriptName As String = String.Empty
            If SmartClientEmbeddedDB.Instance().POSProduct = "Smart POS" Then
                scriptName = IO.Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\EastCoastMall\SmartPOS\pfMallPOSSalesIntegration.sql"
            ElseIf SmartClientEmbeddedDB.Instance().POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneF&B" Then
                scriptName = IO.Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\EastCoastMall\TouchPOS\pfMallPOSSalesIntegration_TouchNPOS.sql"
            Else
                scriptName = IO.Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\EastCoastMall\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If
            Dim isSqlError As Boolean
            If IO.File.Exists(scriptName) Then
                Dim regSplitter As New System.Text.RegularExpressions.Regex("^GO", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Multiline)
                Dim arrSQL() As String = regSplitter.Split(IO.File.ReadAllText(scriptName))
                Dim errListTrans As New SmartAccErrMsgList
                For Each s As String In arrSQL
                    sqlComm.SQL = s
                    Try
                        sqlComm.ExecuteNonQueryCommand(errListTrans)
                    Catch ex As Exception
                        isSqlError = True
                        Exit For

                    End Try
                Next
            End If


        Catch ex As Exception
            errList.Add(ex.ToString)
            MessageBox.Show(errList.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class

Public Class SubmitSalesEmpireShoppingGallery
    Inherits SubmitSalesBased

    Public Overrides Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        Dim errList As New SmartAccErrMsgList
        Dim cmd As New SmartSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
        cmd.SetParameter("EID", String.Empty)
        cmd.SetParameter("DocumentDate", dtDocumentDate)
        Dim exportSales As DataTable = cmd.ExecuteDataTable()

        Try
            Dim headerDetailLine As New Text.StringBuilder

            headerDetailLine.AppendLine("IF NOT EXISTS (Select 1 From dbo.posmaster WHERE sale_id = @sale_id#s) BEGIN")
            headerDetailLine.AppendLine("INSERT INTO dbo.posmaster(sale_id, sale_datetime, sale_status, sub_total, discount_percent, discount_amount, tax_percent, tax_amount, grand_total)")
            headerDetailLine.AppendLine(" VALUES(@sale_id#s, @sale_datetime#t, @sale_status#s, @sub_total#n, @discount_percent#n ,@discount_amount#n, @tax_percent#n, @tax_amount#n, @grand_total#n)")
            headerDetailLine.AppendLine("END")
            headerDetailLine.AppendLine("ELSE BEGIN")
            headerDetailLine.AppendLine("DELETE dbo.posmaster WHERE sale_id = @sale_id#s ")
            headerDetailLine.AppendLine("INSERT INTO dbo.posmaster(sale_id, sale_datetime, sale_status, sub_total, discount_percent, discount_amount, tax_percent, tax_amount, grand_total)")
            headerDetailLine.AppendLine(" VALUES(@sale_id#s, @sale_datetime#t, @sale_status#s, @sub_total#n, @discount_percent#n ,@discount_amount#n, @tax_percent#n, @tax_amount#n, @grand_total#n)")
            headerDetailLine.AppendLine("END")

            Dim dr As DataRow
            Dim mallCmd As New SmartMallSQLClientCommand(headerDetailLine.ToString)
            With mallCmd
                For Each dr In exportSales.Rows
                    .SetParameter("sale_id", dr.Item("sale_id").ToString)
                    .SetParameter("sale_datetime", Convert.ToDateTime(dr.Item("sale_datetime")))
                    .SetParameter("sale_status", dr.Item("sale_status").ToString)
                    .SetParameter("sub_total", Convert.ToDouble(dr.Item("sub_total")))
                    .SetParameter("discount_percent", Convert.ToDouble(dr.Item("discount_percent").ToString))
                    .SetParameter("discount_amount", Convert.ToDouble(dr.Item("discount_amount").ToString))
                    .SetParameter("tax_percent", Convert.ToDouble(dr.Item("tax_percent").ToString))
                    .SetParameter("tax_amount", Convert.ToDouble(dr.Item("tax_amount").ToString))
                    .SetParameter("grand_total", Convert.ToDouble(dr.Item("grand_total").ToString))
                    .ExecuteNonQueryCommand(errList)
                Next dr
            End With


            Dim updProcessLogSQL As New Text.StringBuilder
            With updProcessLogSQL
                .AppendLine("IF NOT EXISTS (Select 1 From dbo.AcMallProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN")
                .AppendLine("INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime)")
                .AppendLine(" VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t)")
                .AppendLine("END")
                .AppendLine("ELSE BEGIN")
                .AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t WHERE DocumentDate = @DocumentDate#d ")
                .AppendLine("END")
            End With

            Dim updateLogCmd As New SmartSQLClientCommand(updProcessLogSQL.ToString)
            For Each logRow As DataRow In exportSales.Rows
                With updateLogCmd
                    .SetParameter("DocumentDate", dtDocumentDate)
                    .SetParameter("LastProcessDate", Now.Date)
                    .SetParameter("LastProcessTime", Now)
                    .ExecuteNonQueryCommand(errList)
                End With
            Next
        Catch ex As Exception
            errList.Add("Unable to export sales." + vbCrLf + ex.ToString)
        End Try


        If errList.Count > 0 Then
            eRsc.Add(errList.Text)
        End If

    End Sub

    Public Overrides Sub CreateProcedure()
        Dim errList As New SmartAccErrMsgList
        Try
            Dim sqlComm As New SmartSQLClientCommand(String.Empty)
            Dim scriptName As String = String.Empty

            If SmartClientEmbeddedDB.Instance().POSProduct = "Smart POS" Then
                scriptName = IO.Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\EmpireShoppingGallery\SmartPOS\pfMallPOSSalesIntegration.sql"
            Else
                scriptName = IO.Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\EmpireShoppingGallery\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If
            Dim isSqlError As Boolean
            If IO.File.Exists(scriptName) Then
                Dim regSplitter As New System.Text.RegularExpressions.Regex("^GO", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Multiline)
                Dim arrSQL() As String = regSplitter.Split(IO.File.ReadAllText(scriptName))
                Dim errListTrans As New SmartAccErrMsgList
                For Each s As String In arrSQL
                    sqlComm.SQL = s
                    Try
                        sqlComm.ExecuteNonQueryCommand(errListTrans)
                    Catch ex As Exception
                        isSqlError = True
                        Exit For

                    End Try
                Next
            End If


        Catch ex As Exception
            errList.Add(ex.ToString)
            MessageBox.Show(errList.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class

Public Class SubmitSalesGurneyPlaza
    Inherits SubmitSalesBased

    Public Overrides Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        Dim errList As New SmartAccErrMsgList
        Dim cmd As New SmartSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
        cmd.SetParameter("EID", SmartClientEmbeddedDB.Instance().MyMallGurneyPlaza.TenantID)
        cmd.SetParameter("DocumentDate", dtDocumentDate)
        Dim exportSales As DataTable = cmd.ExecuteDataTable()

        Dim filePath As String = SmartClientEmbeddedDB.Instance().MyMallGurneyPlaza.FileExportDirectory
        Dim locM As MallGurneyPlaza = SmartClientEmbeddedDB.Instance().MyMallGurneyPlaza
        If filePath.EndsWith("\") Then
            filePath += String.Format("{0}_{1}_D_{2}.csv", locM.TenantID, dtDocumentDate.ToString("yyMMdd"), dtDocumentDate.ToString("dd"))
        Else
            filePath += "\" + String.Format("{0}_{1}_D_{2}.csv", locM.TenantID, dtDocumentDate.ToString("yyMMdd"), dtDocumentDate.ToString("dd"))
        End If
        locM = Nothing

        Try
            My.Computer.FileSystem.WriteAllText(filePath, exportSales.ToCSV(False, False), False)
        Catch ex As Exception
            eRsc.Add("Unable to export sales." + vbCrLf + ex.Message)
        End Try

        'Ftp
        Dim locMall As MallGurneyPlaza = SmartClientEmbeddedDB.Instance().MyMallGurneyPlaza
        If locMall.IsUploadToFtp.Equals("Y") Then
            If IO.File.Exists(filePath) Then
                Using ftp As New Atp.Net.Ftp
                    Try
                        ftp.Encoding = System.Text.Encoding.Default
                        ftp.Connect(locMall.MallFtpAddress, Convert.ToInt32(locMall.MallFtpPortNo), Atp.Net.SecurityMode.None)
                        ftp.Authenticate(locMall.MallFtpUserName, locMall.MallFtpPassword, locMall.MallFtpUserName)
                        ftp.UploadFile(filePath, IO.Path.GetFileName(filePath))
                    Catch ex As Exception
                        eRsc.Add(String.Format("File {0} unable to upload to Mall Ftp. {1}", filePath, ex.Message))
                    Finally
                        ftp.Disconnect()
                    End Try
                End Using
            End If
        End If
        locMall = Nothing

        Dim updProcessLogSQL As New Text.StringBuilder
        With updProcessLogSQL
            .AppendLine("IF NOT EXISTS (Select 1 From dbo.AcMallProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN")
            .AppendLine("INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime)")
            .AppendLine(" VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t)")
            .AppendLine("END")
            .AppendLine("ELSE BEGIN")
            .AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t WHERE DocumentDate = @DocumentDate#d ")
            .AppendLine("END")
        End With

        Dim updateLogCmd As New SmartSQLClientCommand(updProcessLogSQL.ToString)
        For Each dr As DataRow In exportSales.Rows
            With updateLogCmd
                .SetParameter("DocumentDate", dtDocumentDate)
                .SetParameter("LastProcessDate", Now.Date)
                .SetParameter("LastProcessTime", Now)
                .ExecuteNonQueryCommand(errList)
            End With
        Next

        If errList.Count > 0 Then
            eRsc.Add(errList.Text)
        End If
    End Sub

    Public Overrides Sub CreateProcedure()
        Dim errList As New SmartAccErrMsgList
        Try
            Dim sqlComm As New SmartSQLClientCommand(String.Empty)
            Dim scriptName As String = String.Empty

            If SmartClientEmbeddedDB.Instance().POSProduct = "Smart POS" Then
                scriptName = IO.Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\GurneyPlaza\SmartPOS\pfMallPOSSalesIntegration.sql"
            Else
                scriptName = IO.Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\GurneyPlaza\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If
            Dim isSqlError As Boolean
            If IO.File.Exists(scriptName) Then
                Dim regSplitter As New System.Text.RegularExpressions.Regex("^GO", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Multiline)
                Dim arrSQL() As String = regSplitter.Split(IO.File.ReadAllText(scriptName))
                Dim errListTrans As New SmartAccErrMsgList
                For Each s As String In arrSQL
                    sqlComm.SQL = s
                    Try
                        sqlComm.ExecuteNonQueryCommand(errListTrans)
                    Catch ex As Exception
                        isSqlError = True
                        Exit For

                    End Try
                Next
            End If

        Catch ex As Exception
            errList.Add(ex.ToString)
            MessageBox.Show(errList.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
