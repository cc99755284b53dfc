' Submissions to the malls' own systems, behind the licence check: PellaNo method 1 and Empire Shopping
' Gallery into the mall's database (dbo.posmaster on the SQL Server stand-in), PellaNo method 2 to the
' mall's sales service (stubs/PellaNoService, reached through the PellaNoServiceUrl setting), each through
' the submission form's own execSubmitSales with the program's SubmitSales class, as btnSubmit_Click runs it.
Imports System.Net
Imports System.Reflection
Imports SLR.SmartAccModule.SharedClass
Imports SmartMallPOSSalesSubmit

Public Class SubmitMallSystemsTests
    Implements IDisposable

    Private Shared ReadOnly Day1 As New Date(2026, 12, 1)
    Private Shared ReadOnly Day2 As New Date(2026, 12, 2)
    ''' <summary>
    ''' The service is always built with this key, and GetReceipts sends it. UseService passes
    ''' either this key or another one into the program's settings, so a key other than this is what
    ''' the service refuses.
    ''' </summary>
    Private Const Key As String = "UGVsbGFObzpUMDE="
    Private ReadOnly FSql As New SqlStandIn
    ''' <summary>
    ''' A shared instance outlives each test, so every constructor sets the POS product again and
    ''' writes it.
    ''' </summary>
    Private ReadOnly FDb As SmartClientEmbeddedDB = SmartClientEmbeddedDB.Instance

    Public Sub New()
        ' Each row fills @p0 to @p6 in order: number, moment, Amount, Discount, Tax, Tax1 and
        ' RoundAmt. The moment in @p1 serves as both DocumentDate and DocumentTime. The expected
        ' mall figures are worked from these values; for example, CS0001's subtotal 110 is Amount
        ' 100 plus Discount 10.
        For Each r As Object() In {New Object() {"CS0001", Day1.AddHours(10), 100D, 10D, 6D, 0D, 0D},
                                  New Object() {"CS0002", Day1.AddHours(15), 20.5D, 0D, 1.2D, 2.05D, 0.05D},
                                  New Object() {"CS0003", Day2.AddHours(9), 5.15D, 0D, 0.3D, 0D, 0D}}
            FSql.Execute(SqlStandIn.POSDatabase, "INSERT INTO dbo.AcCSM (DocumentNo, DocumentDate, DocumentTime, Terminal, Amount, Discount, Tax, Tax1, RoundAmt, IsVoid) " &
                         "VALUES (@p0, @p1, @p1, 'POS01', @p2, @p3, @p4, @p5, @p6, 'N')", r)
        Next
        FDb.POSProduct = "Smart POS"
        FDb.WriteProperty()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Removing the setting keeps one test's service URL out of the config that the next test's
        ' program reads.
        SetServiceUrl(Nothing)
        FSql.Dispose()
    End Sub

    ''' <summary>
    ''' Writes the PellaNoServiceUrl setting (Nothing removes it) into the running program's config, which the
    ''' program reads through ConfigurationManager.AppSettings.
    ''' </summary>
    Private Shared Sub SetServiceUrl(ByVal strUrl As String)
        ' ConfigurationUserLevel.None opens the running executable's own .config file.
        Dim config As System.Configuration.Configuration = System.Configuration.ConfigurationManager.OpenExeConfiguration(System.Configuration.ConfigurationUserLevel.None)
        ' Removing before adding leaves exactly one value under the key; with Nothing, the key
        ' stays absent.
        config.AppSettings.Settings.Remove("PellaNoServiceUrl")
        If strUrl IsNot Nothing Then config.AppSettings.Settings.Add("PellaNoServiceUrl", strUrl)
        ' Passing True forces the save, and RefreshSection makes the next AppSettings read go back
        ' to the saved file.
        config.Save(System.Configuration.ConfigurationSaveMode.Modified, True)
        System.Configuration.ConfigurationManager.RefreshSection("appSettings")
        ' Mono's RefreshSection keeps the file it loaded first: drop it, so that the next read loads the saved one.
        Dim configSystem As Object = GetType(System.Configuration.ConfigurationManager).GetField("configSystem", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        ' This depends on private field names; if either name is not found, GetField returns
        ' Nothing and this line throws.
        configSystem.GetType().GetField("cfg", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(configSystem, Nothing)
    End Sub

    ''' <summary>What btnSubmit_Click does after the licence check and the confirmation; returns the errors.</summary>
    Private Function Submit(ByVal proc As SubmitSalesBased, ByVal dtStart As Date, ByVal dtEnd As Date) As SmartAccErrMsgList
        ' The form is created but never shown, and its date editors and execSubmitSales are
        ' reached by reflection because they are not public.
        Dim t As Type = GetType(smpsi40010SubmitSales)
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Using frm As New smpsi40010SubmitSales
            ' Points the program's shared SQL client at the POS database that holds the seeded
            ' receipts.
            SmartSQLClient.ReInitInstance(FDb.POSDatabaseConnectionString)
            ' GetValue returns Object, so DateTime is set late-bound, which needs Option Strict
            ' Off.
            t.GetProperty("dtStart", flags).GetValue(frm).DateTime = dtStart
            t.GetProperty("dtEnd", flags).GetValue(frm).DateTime = dtEnd
            ' The second argument is ByRef: after Invoke, args(1) holds the value the method wrote
            ' back, and that value must be True.
            Dim args() As Object = {proc, True}
            ' An empty Text on the returned list means the run reported no error.
            Dim errors As SmartAccErrMsgList = t.GetMethod("execSubmitSales", flags).Invoke(frm, args)
            Assert.True(CBool(args(1)))
            Return errors
        End Using
    End Function

    ''' <summary>
    ''' Returns the logged days in date order, so a day logged twice would show up twice.
    ''' </summary>
    Private Function LoggedDays() As Date()
        Return FSql.Query(SqlStandIn.POSDatabase, "SELECT DocumentDate FROM dbo.AcMallProcessLog ORDER BY DocumentDate").Rows.Cast(Of DataRow).Select(Function(r) CDate(r(0))).ToArray()
    End Function

    <Theory>
    <InlineData("PellaNo")>
    <InlineData("EmpireShoppingGallery")>
    Public Sub MallDatabaseGetsEachReceiptOfTheDayReplacingOneAlreadyThere(ByVal strMall As String)
        ' MallDB stands in for the mall's own database; both mall variants write into its
        ' dbo.posmaster table.
        Dim strConn As String = FSql.CreateDatabase("MallDB")
        Dim proc As SubmitSalesBased
        If strMall = "PellaNo" Then
            FDb.WriteProperty_MallPellaNo(New MallPellaNo With {.POSDatabaseInstance = FSql.Instance, .POSDatabaseName = "MallDB", .POSDatabaseUserName = SqlStandIn.User,
                .POSDatabasePassword = SqlStandIn.Password, .POSDatabaseIsIntegratedSecurity = "N", .POSDatabaseConnectionString = strConn, .MethodOption = "1", .AuthenticationKey = ""})
            ' RefreshProperty loads the written settings into MyMallPellaNo, whose connection
            ' string then points the mall SQL client at MallDB.
            FDb.RefreshProperty()
            SmartMallSQLClient.ReInitInstance(FDb.MyMallPellaNo.POSDatabaseConnectionString)
            proc = New SubmitSalesPellaNo
        Else
            FDb.WriteProperty_MallEmpireGallery(New MallEmpireShoppingGallery With {.POSDatabaseInstance = FSql.Instance, .POSDatabaseName = "MallDB", .POSDatabaseUserName = SqlStandIn.User,
                .POSDatabasePassword = SqlStandIn.Password, .POSDatabaseIsIntegratedSecurity = "N", .POSDatabaseConnectionString = strConn})
            FDb.RefreshProperty()
            SmartMallSQLClient.ReInitInstance(FDb.MyMallEmpireShoppingGallery.POSDatabaseConnectionString)
            proc = New SubmitSalesEmpireShoppingGallery
        End If

        ' The first run of Day1 takes CS0001 and CS0002 as sales; CS0003 lies on Day2, outside the
        ' range.
        Assert.Equal("", Submit(proc, Day1, Day1).Text)
        ' After CS0002 is voided, the same day is run again, and its row must be replaced rather
        ' than added: two rows are expected, with CS0002 now VOID.
        FSql.Execute(SqlStandIn.POSDatabase, "UPDATE dbo.AcCSM SET IsVoid = 'Y' WHERE DocumentNo = 'CS0002'")
        Assert.Equal("", Submit(proc, Day1, Day1).Text)

        ' Each column is turned into text: dates as yyyy-MM-dd HH:mm, strings as they are, and
        ' numbers with at most two decimals in the invariant culture, so 110.00 reads 110 and
        ' 9.0909 reads 9.09.
        Dim rows = FSql.Query("MallDB", "SELECT * FROM dbo.posmaster ORDER BY sale_id").Rows.Cast(Of DataRow).
            Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) If(TypeOf v Is Date, CDate(v).ToString("yyyy-MM-dd HH:mm"), If(TypeOf v Is String, v, CDec(v).ToString("0.##", Globalization.CultureInfo.InvariantCulture)))))).ToArray()
        ' Worked figures for CS0001: discount percent 10/110 = 9.09, tax 6/100 = 6%, total 100 + 6
        ' = 106. For CS0002: tax percent 1.2/20.5 = 5.85, total 20.5 + 1.2 + 2.05 + 0.05 = 23.8.
        Assert.Equal({"CS0001|2026-12-01 10:00|SALE|110|9.09|10|6|6|106", "CS0002|2026-12-01 15:00|VOID|20.5|0|0|5.85|1.2|23.8"},
                     rows)
        ' The day is logged once, even though it was submitted twice.
        Assert.Equal({Day1}, LoggedDays())
    End Sub

    ''' <summary>PellaNo method 2 with the service's key (or another); the service runs on this machine.</summary>
    Private Function UseService(ByVal strKey As String) As PellaNoService.ReceiptService
        ' The service always holds Key; strKey goes only into the program's settings, so a
        ' different strKey is what the program sends and the service checks.
        Dim service As New PellaNoService.ReceiptService(0, Key)
        service.Start()
        ' The URL goes into the config, which SetServiceUrl makes the program read afresh.
        SetServiceUrl(service.Url)
        ' Method 2 needs no database, so every database field is empty.
        FDb.WriteProperty_MallPellaNo(New MallPellaNo With {.POSDatabaseInstance = "", .POSDatabaseName = "", .POSDatabaseUserName = "", .POSDatabasePassword = "",
            .POSDatabaseIsIntegratedSecurity = "N", .POSDatabaseConnectionString = "", .MethodOption = "2", .AuthenticationKey = strKey})
        FDb.RefreshProperty()
        Return service
    End Function

    Private Shared Function GetReceipts(ByVal service As PellaNoService.ReceiptService, ByVal strDays As String) As String
        Using client As New WebClient
            ' Reads back what the service stored, sending the right key as HTTP Basic
            ' authorization; strDays holds the start and end days as yyyyMMdd/yyyyMMdd.
            client.Headers.Add("Authorization", "Basic " & Key)
            Return client.DownloadString(service.Url & "GetReceipts/" & strDays)
        End Using
    End Function

    <Fact>
    Public Sub WebServiceGetsTheReceiptsAndTheDayIsLoggedOnlyWhenItReturnsThem()
        Using service As PellaNoService.ReceiptService = UseService(Key)
            ' The range covers three days, from Day1 to the day after Day2: CS0001 and CS0002 fall
            ' on the first day, CS0003 on the second, and nothing on the third.
            Dim errors As SmartAccErrMsgList = Submit(New SubmitSalesPellaNoM2RESTful, Day1, Day2.AddDays(1))

            ' The third day has no receipts: the service returns none, so that day is reported and not logged.
            Assert.Equal("Sales Submission 2026-12-03 Unsuccessful!" & vbCrLf & "Please try again later.", errors.Text.Trim())

            ' CS0002's ServiceChargeAmount 2.05 is its Tax1, and ServiceChargePercent 10 is
            ' 2.05/20.5. IsVoid is false because this test never voids it.
            Assert.Equal("[{""ReceiptNo"":""CS0001"",""ReceiptDateAndTime"":""2026-12-01T10:00:00"",""SubTotal"":110.00,""DiscountPercent"":9.09,""DiscountAmount"":10.00," &
                         """GstPercent"":6.00,""GstAmount"":6.00,""ServiceChargePercent"":0.00,""ServiceChargeAmount"":0.00,""GrandTotal"":106.00,""IsTest"":false,""IsVoid"":false}," &
                         "{""ReceiptNo"":""CS0002"",""ReceiptDateAndTime"":""2026-12-01T15:00:00"",""SubTotal"":20.50,""DiscountPercent"":0.00,""DiscountAmount"":0.00," &
                         """GstPercent"":5.85,""GstAmount"":1.20,""ServiceChargePercent"":10.00,""ServiceChargeAmount"":2.05,""GrandTotal"":23.80,""IsTest"":false,""IsVoid"":false}]",
                         GetReceipts(service, "20261201/20261201"))
            Assert.Contains("""ReceiptNo"":""CS0003""", GetReceipts(service, "20261202/20261202"))
            ' Only the two days for which the service returned receipts are logged.
            Assert.Equal({Day1, Day2}, LoggedDays())
        End Using
    End Sub

    <Fact>
    Public Sub WebServiceRefusesAWrongKeyAndNothingIsLogged()
        ' The program is given a key other than Key, so the service answers 401.
        Using service As PellaNoService.ReceiptService = UseService("V3JvbmdLZXk=")
            Dim errors As SmartAccErrMsgList = Submit(New SubmitSalesPellaNoM2RESTful, Day1, Day1)

            Assert.StartsWith("Unable to export sales.", errors.Text)
            Assert.Contains("401", errors.Text)
            ' The service stored nothing for the day.
            Assert.Equal("[]", GetReceipts(service, "20261201/20261201"))
            Assert.Empty(LoggedDays())
        End Using
    End Sub
End Class
