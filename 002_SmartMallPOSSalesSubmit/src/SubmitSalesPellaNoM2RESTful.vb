''' <summary>
''' Sends the day's sales to the mall's web service as a JSON array by PUT. It then reads the
''' receipts back by GET for the same date and logs the run only if the reply mentions that date.
''' Each row from dbo.pfMallPOSSalesIntegration becomes a PellaNoSales whose receipt time is
''' pre-formatted as a Microsoft JSON date string. Both requests carry the stored AuthenticationKey
''' as a Basic header and take URLs and user agent from MallPellaNo. A blank key aborts before any
''' query; other failures, including HTTP error replies, reach eRsc through erc.
''' </summary>
Public Class SubmitSalesPellaNoM2RESTful
    Inherits SubmitSalesBased
    Public Overrides Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        Dim erc As New SmartAccErrMsgList
        ' An empty key stops the run before the database is queried. The message still reaches
        ' eRsc through erc at the end.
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
                    ' Newtonsoft writes the value as a quoted Microsoft date: milliseconds since
                    ' the epoch plus the local offset, inside \/Date(...)\/. Stripping the quotes
                    ' leaves that text to be sent as the field's string.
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
                        ' Only an exact "Y" sets each flag; any other value, including null, gives
                        ' False.
                        .IsTest = (row("IsTest").ToString.Equals("Y"))
                        .IsVoid = (row("IsVoid").ToString.Equals("Y"))
                    End With
                    listOfARs.Add(singleSale)
                Next
                ' JavaScriptSerializer escapes each backslash of the date text, turning \/ into
                ' \\/. The Replace undoes that so the JSON carries \/Date(...)\/, which a JSON
                ' reader decodes as /Date(...)/.
                Dim json As String = serializer.Serialize(listOfARs)
                json = json.Replace("\\/", "\/")

                ' The key is sent as stored after "Basic ", and nothing here encodes it.
                Dim authenticationValue As String = "Basic " & SmartClientEmbeddedDB.Instance.MyMallPellaNo.AuthenticationKey

                Dim postData As String = json

                Dim encoding As New System.Text.UTF8Encoding()

                ' ContentLength below must be the UTF-8 byte count, not the string length. A
                ' receipt number containing é adds two bytes for one character.
                Dim byteArray As Byte() = encoding.GetBytes(postData)

                Dim myHttpWebRequest As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(MallPellaNo.SendReceiptUrl), System.Net.HttpWebRequest)
                ' set up the web request for a PUT
                myHttpWebRequest.Method = "PUT"
                myHttpWebRequest.ContentType = "text/json"
                myHttpWebRequest.Accept = "text/json"
                myHttpWebRequest.Referer = MallPellaNo.SendReceiptUrl
                myHttpWebRequest.UserAgent = MallPellaNo.UserAgent
                myHttpWebRequest.PreAuthenticate = True
                myHttpWebRequest.AuthenticationLevel = System.Net.Security.AuthenticationLevel.MutualAuthRequested
                ' Add the authorization reference to the headers
                myHttpWebRequest.Headers.Add("Authorization", authenticationValue)
                myHttpWebRequest.ContentLength = byteArray.Length

                ' The body must be written and the stream closed before GetResponse, which sends
                ' the request. GetResponse throws a WebException on an error status, so a rejected
                ' PUT ends in the Catch and nothing is logged.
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
                ' The query path puts the document date in yyyyMMdd twice, separated by a slash,
                ' after GetReceiptUrl.
                Dim strUrl As String = MallPellaNo.GetReceiptUrl & dtDocumentDate.ToString("yyyyMMdd") & "/" & dtDocumentDate.ToString("yyyyMMdd")
                GETreq = System.Net.WebRequest.Create(strUrl)
                ' Proxy Nothing sends the GET directly instead of through the system proxy, while
                ' the PUT keeps the default.
                GETreq.Proxy = Nothing
                GETreq.UserAgent = MallPellaNo.UserAgent
                GETreq.PreAuthenticate = True
                GETreq.AuthenticationLevel = System.Net.Security.AuthenticationLevel.MutualAuthRequested
                GETreq.Headers.Add("Authorization", authenticationValue)
                GETresp = GETreq.GetResponse
                GETstrm = GETresp.GetResponseStream
                Dim rdr As New System.IO.StreamReader(GETstrm)
                strdat = rdr.ReadToEnd
                rdr.Close()
                GETresp.Close()
                ' Success is judged by a plain text search: the reply must contain the date as
                ' yyyy-MM-dd anywhere, and no JSON is parsed.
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

                    ' The log runs once per sales row with the same values. With no rows, the
                    ' service is still called but no log entry is written.
                    For Each row As DataRow In dtq.Rows
                        With cm
                            .SetParameter("DocumentDate", dtDocumentDate)
                            .SetParameter("LastProcessDate", Now.Date)
                            .SetParameter("LastProcessTime", Now)
                            .ExecuteNonQueryCommand(erc)
                        End With
                    Next
                Else
                    ' Exit Try leaves the block at once, and the message still reaches eRsc
                    ' through the check after End Try.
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
    ''' <summary>
    ''' The scripts come from the PellaNoM2RESTful folder, chosen three ways by product string. A
    ''' batch that throws stops the rest through Exit For, while errors reported into errMsg do not.
    ''' </summary>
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
                If errMsg.Count > 0 Then MessageBox.Show(errMsg.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            erc.Add(ex.ToString)
            MessageBox.Show(erc.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
