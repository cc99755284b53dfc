Public Class SubmitSalesPellaNo
    Inherits SubmitSalesBased
    Public Overrides Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        Dim erc2 As New SmartAccErrMsgList
        Dim cmq As New SmartSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
        cmq.SetParameter("EID", String.Empty)
        cmq.SetParameter("DocumentDate", dtDocumentDate)
        Dim dtq As DataTable = cmq.ExecuteDataTable
        Try
            Dim sbSQL As New System.Text.StringBuilder
            sbSQL.AppendLine("IF NOT EXISTS (Select 1 From dbo.posmaster WHERE sale_id = @sale_id#s) BEGIN")
            sbSQL.AppendLine("INSERT INTO dbo.posmaster(sale_id, sale_datetime, sale_status, sub_total, discount_percent, discount_amount, tax_percent, tax_amount, grand_total)")
            sbSQL.AppendLine(" VALUES(@sale_id#s, @sale_datetime#t, @sale_status#s, @sub_total#n, @discount_percent#n ,@discount_amount#n, @tax_percent#n, @tax_amount#n, @grand_total#n)")
            sbSQL.AppendLine("END")
            sbSQL.AppendLine("ELSE BEGIN")
            sbSQL.AppendLine("DELETE dbo.posmaster WHERE sale_id = @sale_id#s ")
            sbSQL.AppendLine("INSERT INTO dbo.posmaster(sale_id, sale_datetime, sale_status, sub_total, discount_percent, discount_amount, tax_percent, tax_amount, grand_total)")
            sbSQL.AppendLine(" VALUES(@sale_id#s, @sale_datetime#t, @sale_status#s, @sub_total#n, @discount_percent#n ,@discount_amount#n, @tax_percent#n, @tax_amount#n, @grand_total#n)")
            sbSQL.AppendLine("END")
            Dim cm2 As New SmartMallSQLClientCommand(sbSQL.ToString)

            For Each row As DataRow In dtq.Rows
                With cm2
                    .SetParameter("sale_id", row("sale_id").ToString)
                    .SetParameter("sale_datetime", Convert.ToDateTime(row("sale_datetime")))
                    .SetParameter("sale_status", row("sale_status").ToString)
                    .SetParameter("sub_total", Convert.ToDouble(row("sub_total")))
                    .SetParameter("discount_percent", Convert.ToDouble(row("discount_percent").ToString))
                    .SetParameter("discount_amount", Convert.ToDouble(row("discount_amount").ToString))
                    .SetParameter("tax_percent", Convert.ToDouble(row("tax_percent").ToString))
                    .SetParameter("tax_amount", Convert.ToDouble(row("tax_amount").ToString))
                    .SetParameter("grand_total", Convert.ToDouble(row("grand_total").ToString))
                    .ExecuteNonQueryCommand(erc2)
                End With
            Next
            Dim sqlb As New System.Text.StringBuilder
            With sqlb
                .AppendLine("IF NOT EXISTS (Select 1 From dbo.AcMallProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN")
                .AppendLine("INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime)")
                .AppendLine(" VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t)")
                .AppendLine("END")
                .AppendLine("ELSE BEGIN")
                .AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t WHERE DocumentDate = @DocumentDate#d ")
                .AppendLine("END")
            End With

            Dim cm As New SmartSQLClientCommand(sqlb.ToString)

            For Each row As DataRow In dtq.Rows
                With cm
                    .SetParameter("DocumentDate", dtDocumentDate)
                    .SetParameter("LastProcessDate", Now.Date)
                    .SetParameter("LastProcessTime", Now)
                    .ExecuteNonQueryCommand(erc2)
                End With
            Next
        Catch ex As Exception
            erc2.Add("Unable to export sales." & vbCrLf & ex.ToString)
        End Try
        If erc2.Count > 0 Then
            eRsc.Add(erc2.Text)
        End If
    End Sub
    Public Overrides Sub CreateProcedure()
        Dim erc As New SmartAccErrMsgList
        Try
            Dim cm = New SmartSQLClientCommand(String.Empty)
            Dim sql As String = String.Empty
            If SmartAccLib.SmartClientEmbeddedDB.Instance.POSProduct = "Smart POS" Then
                sql = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\PellaNo\SmartPOS\pfMallPOSSalesIntegration.sql"
            Else
                sql = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\PellaNo\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If

            If System.IO.File.Exists(sql) Then
                Dim execSQL() As String
                Dim regx As New System.Text.RegularExpressions.Regex("^GO", System.Text.RegularExpressions.RegexOptions.Multiline Or System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                execSQL = regx.Split(System.IO.File.ReadAllText(sql))
                Dim errMsg As New SmartAccErrMsgList
                For Each sqlStmt As String In execSQL
                    cm.SQL = sqlStmt
                    Try
                        cm.ExecuteNonQueryCommand(errMsg)
                    Catch ex As Exception
                        Exit For
                    End Try
                Next
            End If
        Catch ex As Exception
            erc.Add(ex.ToString)
            MessageBox.Show(erc.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
Public Class SubmitSalesPellaNoM2RESTful
    Inherits SubmitSalesBased
    Public Overrides Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        Dim erc As New SmartAccErrMsgList
        If SmartAccLib.SmartClientEmbeddedDB.Instance.MyMallPellaNo.AuthenticationKey = "" Then
            erc.Add("Authentication Key is Blank!" & vbCrLf & "Process Abort!")
        Else
            Dim cmq As New SmartSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
            cmq.SetParameter("EID", String.Empty)
            cmq.SetParameter("DocumentDate", dtDocumentDate)
            Dim dtq As DataTable = cmq.ExecuteDataTable
            Try
                Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer()
                Dim listOfARs As New List(Of PellaNoSales)
                For Each row As DataRow In dtq.Rows
                    Dim singleSale As New PellaNoSales

                    Dim _jsonSerializerSetting As New Newtonsoft.Json.JsonSerializerSettings()
                    _jsonSerializerSetting.DateFormatHandling = Newtonsoft.Json.DateFormatHandling.MicrosoftDateFormat
                    _jsonSerializerSetting.DateTimeZoneHandling = Newtonsoft.Json.DateTimeZoneHandling.Local
                    Dim strD As String = Newtonsoft.Json.JsonConvert.SerializeObject(row("ReceiptDateAndTime"), _jsonSerializerSetting)
                    strD = strD.Replace(Chr(34), "")

                    With singleSale
                        .ReceiptNo = row("ReceiptNo").ToString

                        .ReceiptDateAndTime = strD
                        .SubTotal = row("SubTotal")
                        .DiscountPercent = row("DiscountPercent")
                        .DiscountAmount = row("DiscountAmount")
                        .GstPercent = row("GstPercent")
                        .GstAmount = row("GstAmount")
                        .ServiceChargePercent = row("ServiceChargePercent")
                        .ServiceChargeAmount = row("ServiceChargeAmount")
                        .GrandTotal = row("GrandTotal")
                        .IsTest = (row("IsTest").ToString.Equals("Y"))
                        .IsVoid = (row("IsVoid").ToString.Equals("Y"))
                    End With
                    listOfARs.Add(singleSale)
                Next
                Dim json As String = serializer.Serialize(listOfARs)
                json = json.ToString.Replace("\\/", "\/")

                Dim authenticationValue As String = "Basic " & SmartClientEmbeddedDB.Instance.MyMallPellaNo.AuthenticationKey

                Dim postData As String = json.ToString

                Dim encoding As New System.Text.UTF8Encoding()

                Dim byteArray As Byte() = encoding.GetBytes(postData)

                Dim myHttpWebRequest As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(MallPellaNo.SendReceiptUrl), System.Net.HttpWebRequest)
                ' set up the web request for a PUT
                myHttpWebRequest.Method = "PUT"
                myHttpWebRequest.ContentType = "text/json"
                myHttpWebRequest.Accept = "text/json"
                myHttpWebRequest.Referer = MallPellaNo.SendReceiptUrl
                myHttpWebRequest.UserAgent = ".NET Framework Test Client"
                myHttpWebRequest.PreAuthenticate = True
                myHttpWebRequest.AuthenticationLevel = System.Net.Security.AuthenticationLevel.MutualAuthRequested
                ' Add the authorization reference to the headers
                myHttpWebRequest.Headers.Add("Authorization", authenticationValue)
                myHttpWebRequest.ContentLength = byteArray.Length

                Dim requestStream As System.IO.Stream = myHttpWebRequest.GetRequestStream()

                ' write the data to the requestStream

                requestStream.Write(byteArray, 0, byteArray.Length)
                requestStream.Close()

                ' get the response
                Dim myHttpWebResponse As System.Net.HttpWebResponse = CType(myHttpWebRequest.GetResponse(), System.Net.HttpWebResponse)
                Dim reader As New System.IO.StreamReader(myHttpWebResponse.GetResponseStream())
                Dim line As String = reader.ReadToEnd()
                reader.Close()
                myHttpWebResponse.Close()

                Dim GETreq As System.Net.HttpWebRequest
                Dim GETresp As System.Net.HttpWebResponse
                Dim GETstrm As System.IO.Stream
                Dim strdat As String
                Dim strUrl As String = MallPellaNo.GetReceiptUrl & dtDocumentDate.ToString("yyyyMMdd") & "/" & dtDocumentDate.ToString("yyyyMMdd")
                GETreq = System.Net.WebRequest.Create(strUrl)
                GETreq.Proxy = Nothing
                GETreq.UserAgent = ".NET Framework Test Client"
                GETreq.PreAuthenticate = True
                GETreq.AuthenticationLevel = System.Net.Security.AuthenticationLevel.MutualAuthRequested
                GETreq.Headers.Add("Authorization", authenticationValue)
                GETresp = GETreq.GetResponse
                GETstrm = GETresp.GetResponseStream
                Dim rdr As New System.IO.StreamReader(GETstrm)
                strdat = rdr.ReadToEnd
                rdr.Close()
                GETresp.Close()
                If strdat.Contains(dtDocumentDate.ToString("yyyy-MM-dd")) Then
                    Dim sqlb As New System.Text.StringBuilder
                    With sqlb
                        .AppendLine("IF NOT EXISTS (Select 1 From dbo.AcMallProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN")
                        .AppendLine("INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime)")
                        .AppendLine(" VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t)")
                        .AppendLine("END")
                        .AppendLine("ELSE BEGIN")
                        .AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t WHERE DocumentDate = @DocumentDate#d ")
                        .AppendLine("END")
                    End With

                    Dim cm As New SmartSQLClientCommand(sqlb.ToString)

                    For Each row As DataRow In dtq.Rows
                        With cm
                            .SetParameter("DocumentDate", dtDocumentDate)
                            .SetParameter("LastProcessDate", Now.Date)
                            .SetParameter("LastProcessTime", Now)
                            .ExecuteNonQueryCommand(erc)
                        End With
                    Next
                Else
                    erc.Add(String.Format("Sales Submission {0} Unsuccessful!", dtDocumentDate.ToString("yyyy-MM-dd")) & vbCrLf & "Please try again later.")
                    Exit Try
                End If


            Catch ex As Exception
                erc.Add("Unable to export sales." & vbCrLf & ex.ToString)
            End Try
        End If
        If erc.Count > 0 Then
            eRsc.Add(erc.Text)
        End If
    End Sub
    Public Overrides Sub CreateProcedure()
        Dim erc As New SmartAccErrMsgList
        Try
            Dim cm = New SmartSQLClientCommand(String.Empty)
            Dim sql As String = String.Empty
            If SmartAccLib.SmartClientEmbeddedDB.Instance.POSProduct = "Smart POS" Then
                sql = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\PellaNo\PellaNoM2RESTful\SmartPOS\pfMallPOSSalesIntegration.sql"
            ElseIf SmartAccLib.SmartClientEmbeddedDB.Instance.POSProduct = "Touch N POS" Or _
                SmartAccLib.SmartClientEmbeddedDB.Instance.POSProduct = "OneEz" Or _
                SmartAccLib.SmartClientEmbeddedDB.Instance.POSProduct = "OneF&B" Then
                sql = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\PellaNo\PellaNoM2RESTful\TouchPOS\pfMallPOSSalesIntegration_TouchNPOS.sql"
            Else
                sql = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\PellaNo\PellaNoM2RESTful\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If

            If System.IO.File.Exists(sql) Then
                Dim execSQL() As String
                Dim regx As New System.Text.RegularExpressions.Regex("^GO", System.Text.RegularExpressions.RegexOptions.Multiline Or System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                execSQL = regx.Split(System.IO.File.ReadAllText(sql))
                Dim errMsg As New SmartAccErrMsgList
                For Each sqlStmt As String In execSQL
                    cm.SQL = sqlStmt
                    Try
                        cm.ExecuteNonQueryCommand(errMsg)
                    Catch ex As Exception
                        Exit For
                    End Try
                Next
            End If
        Catch ex As Exception
            erc.Add(ex.ToString)
            MessageBox.Show(erc.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
Public Class SubmitSalesParadigmMall
    Inherits SubmitSalesBased
    Public Overrides Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        Dim erc2 As New SmartAccErrMsgList
        Dim cm As New SmartSQLClientCommand("Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d")
        cm.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMallParadigmMall.TenantID)
        cm.SetParameter("DocumentDate", dtDocumentDate)
        Dim dtq As DataTable = cm.ExecuteDataTable
        ' The File Sequence
        Dim sFileAlphabet As String = SmartAccLib.SmartClientEmbeddedDB.Instance.MyMallParadigmMall.FileExportDirectory
        Dim BReset As Boolean

        Dim sbSql As New System.Text.StringBuilder
        sbSql.AppendLine("Select Top 1 IsNull(fs.Alphabet,'') as Alphabet, IsNull(pl.PrintCount,1) as PrintCount from AcMallProcessLog pl ")
        sbSql.AppendLine("Left Join AcMallFileSequence fs on fs.Number=IsNull(pl.PrintCount,1)+1 ")
        sbSql.AppendLine("WHERE DocumentDate=@DocumentDate#d")
        cm.SQL = sbSql.ToString
        cm.SetParameter("DocumentDate", dtDocumentDate)
        Dim dtbFileSeq As DataTable
        Dim strFileSequence As String
        Dim drFileSeq As DataRow
        dtbFileSeq = cm.ExecuteDataTable
        If dtbFileSeq.Rows.Count = 0 Then
            strFileSequence = "A"
        Else
            drFileSeq = dtbFileSeq.Rows(0)
            If drFileSeq("PrintCount") < 26 Then
                strFileSequence = drFileSeq("Alphabet").ToString
            Else

                MessageBox.Show("Maximum File Sequence ""Z"" Reached for Date " & _
                                dtDocumentDate.ToString("dd-MM-yyyy") & "!" & vbCrLf & _
                                "File Sequence Will Be Reset to ""A"" !", _
                                "File Sequence Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                BReset = True
                strFileSequence = "A"
            End If

        End If


        With SmartClientEmbeddedDB.Instance.MyMallParadigmMall
            If sFileAlphabet.EndsWith("\") Then
                sFileAlphabet += String.Format("{0}_{1}_{2}.txt", .TenantID,
                                               dtDocumentDate.ToString("yyyyMMdd"), strFileSequence)
            Else
                sFileAlphabet += "\" & String.Format("{0}_{1}_{2}.txt", .TenantID,
                                               dtDocumentDate.ToString("yyyyMMdd"), strFileSequence)
            End If

        End With

        Try
            My.Computer.FileSystem.WriteAllText(sFileAlphabet, DataExtensions.ToCSV(dtq, False, False), False)

            Dim sbLogSQL As New System.Text.StringBuilder
            With sbLogSQL
                .AppendLine("IF NOT EXISTS (Select 1 From dbo.AcMallProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN")
                .AppendLine("INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime, PrintCount)")
                .AppendLine(" VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t, 1)")
                .AppendLine("END")
                .AppendLine("ELSE BEGIN")
                If BReset Then
                    .AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t, PrintCount=1 WHERE DocumentDate = @DocumentDate#d ")
                Else
                    .AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t, PrintCount=IsNull(PrintCount,1)+1 WHERE DocumentDate = @DocumentDate#d ")
                End If

                .AppendLine("END")
            End With

            Dim cm2 As New SmartSQLClientCommand(sbLogSQL.ToString)

            For Each row As DataRow In dtq.Rows
                With cm2
                    .SetParameter("DocumentDate", dtDocumentDate)
                    .SetParameter("LastProcessDate", Now.Date)
                    .SetParameter("LastProcessTime", Now)
                    .ExecuteNonQueryCommand(erc2)
                End With
            Next

        Catch ex As Exception
            erc2.Add("Unable to export sales." & vbCrLf & ex.Message)
        End Try
        If erc2.Count > 0 Then
            eRsc.Add(erc2.Text)
        End If
    End Sub
    Public Overrides Sub CreateProcedure()
        Dim erc As New SmartAccErrMsgList
        Try
            Dim cm = New SmartSQLClientCommand(String.Empty)
            Dim sql As String = String.Empty
            If SmartAccLib.SmartClientEmbeddedDB.Instance.POSProduct = "Smart POS" Then
                sql = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\ParadigmMall\SmartPOS\pfMallPOSSalesIntegration.sql"
            Else
                sql = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\ParadigmMall\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If

            If System.IO.File.Exists(sql) Then
                Dim execSQL() As String
                Dim regx As New System.Text.RegularExpressions.Regex("^GO", System.Text.RegularExpressions.RegexOptions.Multiline Or System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                execSQL = regx.Split(System.IO.File.ReadAllText(sql))
                Dim errMsg As New SmartAccErrMsgList
                For Each sqlStmt As String In execSQL
                    cm.SQL = sqlStmt
                    Try
                        cm.ExecuteNonQueryCommand(errMsg)
                    Catch ex As Exception
                        Exit For
                    End Try
                Next
            End If
        Catch ex As Exception
            erc.Add(ex.ToString)
            MessageBox.Show(erc.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
