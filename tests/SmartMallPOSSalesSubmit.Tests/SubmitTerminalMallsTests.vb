' One submission a mall of the POS-terminal and SFTP malls (NEX, NU Sentral, the Starling, RENNOTIX City
' Mall, Bedok Mall, Design Village, Johor Premium Outlets) and of the brand outlet Valmebex, behind the
' licence check: the submission form's own execSubmitSales / execSubmitBrandOutletSales with the
' program's SubmitSales class, the settings written through the program's WriteProperty_ methods, POS
' rows inserted in the server's database and in two registered POS terminals' databases; Design Village's
' file goes by SFTP to an sshd the test starts on this machine.
Imports System.Reflection
Imports SLR.SmartAccModule.SharedClass
Imports SmartMallPOSSalesSubmit

''' <summary>
''' Each test gets a fresh instance: the constructor points the mall dataset files at a new
''' temporary folder and sets a three-user licence. Dispose restores both, stops any sshd the test
''' started and deletes the folder with every export in it. Tests set mall settings through the
''' shared SmartClientEmbeddedDB instance, then check the exported files, the settings and the
''' process log.
''' </summary>
Public Class SubmitTerminalMallsTests
    Implements IDisposable

    ''' <summary>
    ''' Every Sale is placed relative to this day's midnight; a negative hour moves a sale onto an
    ''' earlier day.
    ''' </summary>
    Private Shared ReadOnly DocDate As New Date(2026, 12, 14)
    Private ReadOnly FSql As New SqlStandIn
    ''' <summary>
    ''' A new GUID per instance keeps each test's exports in its own folder, which ExportedFile
    ''' relies on when it expects a single match.
    ''' </summary>
    Private ReadOnly FDir As String = Path.Combine(Path.GetTempPath(), "mallB-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly FDb As SmartClientEmbeddedDB = SmartClientEmbeddedDB.Instance
    ''' <summary>
    ''' This is read in the field initializer, before the constructor changes it, so Dispose can
    ''' restore the licence's own count.
    ''' </summary>
    Private ReadOnly FUserCount As Integer = SmartLicenseInfo.Instance.ProductLicenseUserCount
    Private FSshdPidFile As String
    ''' <summary>
    ''' Field initializers run before the constructor body, so these are the program's own paths;
    ''' Dispose restores them in this index order, 0 to 4.
    ''' </summary>
    Private ReadOnly FSideFiles() As String = {FDb.DatasetFile_NUSentral, FDb.DatasetFile_RENNOTIXCityMall, FDb.DatasetFile_DesignVillage, FDb.DatasetFile_BrandOutlet_Valmebex, FDb.DatasetFile_theStarling}

    Public Sub New()
        ' Creating sent also creates FDir; the SFTP test expects the uploaded file to be moved
        ' there.
        Directory.CreateDirectory(Path.Combine(FDir, "sent"))
        FDb.DatasetFile_NUSentral = Path.Combine(FDir, "i-Mall_NUSentral.dat")
        FDb.DatasetFile_RENNOTIXCityMall = Path.Combine(FDir, "i-Mall_RENNOTIXCityMall.dat")
        FDb.DatasetFile_DesignVillage = Path.Combine(FDir, "i-Mall_DesignVillage.dat")
        FDb.DatasetFile_BrandOutlet_Valmebex = Path.Combine(FDir, "i-Mall_BrandOutlet_Valmebex.dat")
        FDb.DatasetFile_theStarling = Path.Combine(FDir, "i-Mall_theStarling.dat")
        ' What an activated licence for three users gives: the server and two POS terminals.
        SmartLicenseInfo.Instance.ProductLicenseUserCount = 3
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SmartLicenseInfo.Instance.ProductLicenseUserCount = FUserCount
        FDb.DatasetFile_NUSentral = FSideFiles(0)
        FDb.DatasetFile_RENNOTIXCityMall = FSideFiles(1)
        FDb.DatasetFile_DesignVillage = FSideFiles(2)
        FDb.DatasetFile_BrandOutlet_Valmebex = FSideFiles(3)
        FDb.DatasetFile_theStarling = FSideFiles(4)
        FSql.Dispose()
        ' The pid file lies inside FDir, so sshd is killed before the folder is deleted.
        If FSshdPidFile IsNot Nothing AndAlso File.Exists(FSshdPidFile) Then
            Diagnostics.Process.GetProcessById(CInt(File.ReadAllText(FSshdPidFile).Trim())).Kill()
        End If
        Directory.Delete(FDir, True)
    End Sub

    ''' <summary>Selects the mall and POS product as the settings wizard saves them.</summary>
    Private Sub UseMall(ByVal mall As SmartUserSystemSetting.SystemMallName)
        ' Stores the product and the mall name; each test then writes that mall's settings and
        ' calls RefreshProperty.
        FDb.POSProduct = "Smart POS"
        FDb.MallNameToIntegrate = SmartUserSystemSetting.GetSystemMallName(mall)
        FDb.WriteProperty()
    End Sub

    ''' <summary>Two registered POS terminals, each a database on the stand-in, as the registration dialog saves them.</summary>
    Private Function Terminals() As DataTable
        ' Add with only a name makes string columns, so every value below is stored as text.
        Dim dt As New DataTable("PosReg")
        For Each strColumn As String In {"AcApplicationID", "POSDescription", "POSDatabaseInstance", "POSDatabaseName", "POSDatabaseUserName", "POSDatabasePassword", "POSDatabaseIsIntegratedSecurity", "POSDatabaseConnectionString", "Status"}
            dt.Columns.Add(strColumn)
        Next
        For Each strName As String In {"POS01", "POS02"}
            dt.Rows.Add("1", strName, FSql.Instance, strName, SqlStandIn.User, SqlStandIn.Password, "N", FSql.CreateDatabase(strName), "")
        Next
        Return dt
    End Function

    Private Sub Sale(ByVal strDb As String, ByVal strNo As String, ByVal iHour As Integer, ByVal dAmount As Decimal, Optional ByVal dTax As Decimal = 0,
                     Optional ByVal dDiscount As Decimal = 0, Optional ByVal iPax As Integer = 1, Optional ByVal strCardType As String = Nothing, Optional ByVal strVoid As String = "N")
        ' DocumentDate is the calendar day of DocDate plus iHour, and DocumentTime is that moment
        ' plus 15 minutes: iHour 10 gives 10:15 on DocDate, and -14 gives 10:15 the day before.
        ' The terminal is the last two characters of the database name (POS01 gives 01), and with
        ' no card type the whole amount is cash, otherwise card.
        FSql.Execute(strDb, "INSERT INTO dbo.AcCSM (DocumentNo, DocumentDate, DocumentTime, DocumentType, Terminal, Cashier, CustCount, Amount, Discount, Tax, Cash, Card, CardType, IsVoid) " &
                     "VALUES (@p0, @p1, @p2, 'CSH', @p3, 'ANN', @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11)",
                     strNo, DocDate.AddHours(iHour).Date, DocDate.AddHours(iHour).AddMinutes(15), strDb.Substring(strDb.Length - 2), iPax, dAmount, dDiscount, dTax,
                     If(strCardType Is Nothing, dAmount, 0D), If(strCardType Is Nothing, 0D, dAmount), strCardType, strVoid)
    End Sub

    Private Sub Line(ByVal strDb As String, ByVal strNo As String, ByVal iItem As Integer, ByVal strBarcode As String, ByVal dQty As Decimal, ByVal dPrice As Decimal, Optional ByVal dDiscount As Decimal = 0)
        ' ItemTotal is quantity × price − discount, for example 2 × 10 − 0 = 20, and StockID is
        ' "STK-" followed by the barcode.
        FSql.Execute(strDb, "INSERT INTO dbo.AcCSMD (DocumentNo, ItemNo, StockID, Barcode, UomQty, Price, DiscountD, ItemTotal) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)",
                     strNo, iItem, "STK-" & strBarcode, strBarcode, dQty, dPrice, dDiscount, dQty * dPrice - dDiscount)
    End Sub

    ''' <summary>What btnSubmit_Click (btnBrandOutletSubmit_Click) does after the licence check and the confirmation.</summary>
    Private Sub Submit(ByVal proc As SubmitSalesBased, ByVal dtStart As Date, Optional ByVal dtEnd As Date = Nothing, Optional ByVal bBrandOutlet As Boolean = False)
        Dim t As Type = GetType(smpsi40010SubmitSales)
        ' Brand outlet runs use the dtBrandOutletStart and dtBrandOutletEnd editors and
        ' execSubmitBrandOutletSales.
        Dim strPrefix As String = If(bBrandOutlet, "dtBrandOutlet", "dt")
        Using frm As New smpsi40010SubmitSales
            SmartSQLClient.ReInitInstance(FDb.POSDatabaseConnectionString)
            CType(t.GetProperty(strPrefix & "Start", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), DevExpress.XtraEditors.DateEdit).DateTime = dtStart
            ' An omitted dtEnd is Nothing, which is Date.MinValue, so the range becomes dtStart
            ' alone.
            CType(t.GetProperty(strPrefix & "End", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), DevExpress.XtraEditors.DateEdit).DateTime = If(dtEnd = Nothing, dtStart, dtEnd)
            Dim args() As Object = {proc, True}
            Dim errors As SmartAccErrMsgList = t.GetMethod(If(bBrandOutlet, "execSubmitBrandOutletSales", "execSubmitSales"), BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, args)
            Assert.True(CBool(args(1)))
            ' Any error fails the test, with the errors' text as the message.
            Assert.True(errors.Count = 0, errors.Text)
        End Using
    End Sub

    Private Function ExportedFile(ByVal strPattern As String) As String
        ' Exactly one file must match, so a second export under the same pattern fails here.
        Dim files() As String = Directory.GetFiles(FDir, strPattern)
        Assert.Single(files)
        Return files(0)
    End Function

    Private Sub AssertProcessLogged(ByVal ParamArray dates() As Date)
        ' Brand outlet runs log to their own table, chosen by the same setting the Valmebex test
        ' turns on.
        Dim strTable As String = If(FDb.EnableBrandOutletSalesIntegration = "Y", "AcMallBrandOutletProcessLog", "AcMallProcessLog")
        Dim dt As DataTable = FSql.Query(SqlStandIn.POSDatabase, "SELECT DocumentDate, LastProcessDate FROM dbo." & strTable & " ORDER BY DocumentDate")
        Assert.Equal(dates, dt.Rows.Cast(Of DataRow).Select(Function(r) CDate(r("DocumentDate"))).ToArray())
        ' Every logged day must carry today's date as its LastProcessDate.
        Assert.All(dt.Rows.Cast(Of DataRow), Sub(r) Assert.Equal(Today, CDate(r("LastProcessDate"))))
    End Sub

    ''' <summary>24 hour lines; the hours given carry their figures, the others zeros.</summary>
    Private Shared Function HourLines(ByVal strPrefix As String, ByVal zero As String, ByVal hours As Dictionary(Of Integer, String)) As String
        ' Builds hours 00 to 23, joined by Environment.NewLine with no newline at the end, where
        ' {0} takes the two-digit hour. For example, prefix "A|{0}|" with hour 10 mapped to "x"
        ' gives the line "A|10|x".
        Return String.Join(Environment.NewLine, Enumerable.Range(0, 24).Select(Function(h) String.Format(strPrefix, h.ToString("00")) & If(hours.ContainsKey(h), hours(h), zero)))
    End Function

    Private Sub UseNUSentral()
        UseMall(SmartUserSystemSetting.SystemMallName.NUSentral)
        ' Upload is off, so the export stays in FDir, where ExportedFile finds it.
        FDb.WriteProperty_MallNUSentral(New MallNUSentral With {.TenantID = "NUS1", .FileExportDirectory = FDir, .IsUploadToFtp = "N", .MallFtpPortNo = "21",
                                                                .MallFtpAddress = "", .MallFtpUserName = "", .MallFtpPassword = "", .MallPosReg = Terminals()})
        FDb.RefreshProperty()
    End Sub

    <Fact>
    Public Sub NUSentralSumsServerAndTerminalsByHour()
        UseNUSentral()
        ' Hour 10 holds S1, S2, A1, B2 and the voided S3; hour 15 holds only B1.
        Sale(SqlStandIn.POSDatabase, "S1", 10, 100.5D, 6, 1, 2)
        Sale(SqlStandIn.POSDatabase, "S2", 10, 50, 3, 0, 1)
        Sale(SqlStandIn.POSDatabase, "S3", 10, 70, strVoid:="Y")
        Sale("POS01", "A1", 10, 20.25D, 1, 0.5D, 1)
        Sale("POS02", "B1", 15, 30, 2, 0, 3)
        Sale("POS02", "B2", 10, 9, 0, 0, 1)

        Submit(New SubmitSalesNUSentral, DocDate)

        Dim strFile As String = ExportedFile("NUS1_20261214_*.txt")
        ' Worked hour 10, with S3 void and left out: 4 receipts; sales 100.5 + 50 + 20.25 + 9 =
        ' 179.75; tax 6 + 3 + 1 = 10; discount 1 + 0.5 = 1.5; pax 2 + 1 + 1 + 1 = 5. The 1 after
        ' the date is the running number.
        Assert.Equal(HourLines("NUS1|20261214|1|{0}|", "0|0.00|0.00|0.00|0", New Dictionary(Of Integer, String) From {{10, "4|179.75|10.00|1.50|5"}, {15, "1|30.00|2.00|0.00|3"}}),
                     File.ReadAllText(strFile))
        Assert.Equal("1", FDb.MyMallNUSentral.AutoRunningNo)
        Dim ds As New DataSet
        ' The log is read from the dataset file that the constructor redirected into FDir.
        ds.ReadXml(FDb.DatasetFile_NUSentral)
        Assert.Equal("2026-12-14", ds.Tables("Mall_NUSentral_Log").Rows(0)("DocumentDate"))
        AssertProcessLogged(DocDate)
    End Sub

    <Fact>
    Public Sub NUSentralResubmittedDayKeepsItsRunningNumber()
        UseNUSentral()
        ' No sales are needed, because each day's file is written with all-zero hour lines.
        Submit(New SubmitSalesNUSentral, DocDate.AddDays(-1))
        Submit(New SubmitSalesNUSentral, DocDate)
        Submit(New SubmitSalesNUSentral, DocDate.AddDays(-1))

        ' Takes the third field of each file for a day, which is its running number; the day
        ' before DocDate has two files, the first submission and the resubmission.
        Dim runNos = Function(strDay As String) Directory.GetFiles(FDir, "NUS1_" & strDay & "_*.txt").Select(Function(f) File.ReadAllText(f).Split("|"c)(2)).ToArray()
        ' The resubmitted day reuses its number 1 rather than taking 3, so AutoRunningNo stays at
        ' 2.
        Assert.Equal({"1", "1"}, runNos("20261213"))
        Assert.Equal({"2"}, runNos("20261214"))
        Assert.Equal("2", FDb.MyMallNUSentral.AutoRunningNo)
    End Sub

    Private Sub UseNEX()
        UseMall(SmartUserSystemSetting.SystemMallName.NEX)
        FDb.WriteProperty_MallNEX(New MallNEX With {.TenantID = "NEX1", .FileExportDirectory = FDir, .IsUploadToFtp = "N", .MallFtpPortNo = "21",
                                                    .MallFtpAddress = "", .MallFtpUserName = "", .MallFtpPassword = "", .MallPosReg = Terminals()})
        FDb.RefreshProperty()
    End Sub

    <Fact>
    Public Sub NEXSumsServerAndTerminalsIntoOneLine()
        UseNEX()
        Sale(SqlStandIn.POSDatabase, "S1", 9, 100.5D, 6, 1, 2)
        Sale(SqlStandIn.POSDatabase, "S2", 18, 50, 3, 0, 1)
        Sale(SqlStandIn.POSDatabase, "S3", 19, 70, strVoid:="Y")
        Sale("POS01", "A1", 10, 20.25D, 1, 0.5D, 4)
        Sale("POS02", "B1", 20, 30, 2, 0, 3)

        ' Two days are submitted: the day before takes running number 1 and DocDate takes 2.
        Submit(New SubmitSalesNEX, DocDate.AddDays(-1), DocDate)

        ' A file a day; hour and pax are the server's; counts and amounts add every terminal's.
        Dim files() As String = Directory.GetFiles(FDir, "NEX1_*.txt").OrderBy(Function(f) f).ToArray()
        Assert.Equal(2, files.Length)
        Assert.StartsWith("NEX1|20261213|1|", File.ReadAllText(files(0)))
        ' Worked: 4 receipts; 100.5 + 50 + 20.25 + 30 = 200.75; tax 6 + 3 + 1 + 2 = 12; discount
        ' 1.5. Hour 18 is S2's, not voided S3's 19 nor the terminals' 10 and 20, and pax 3 is S1's
        ' 2 plus S2's 1, leaving out the terminals' 4 and 3.
        Assert.Equal("NEX1|20261214|2|18|4|200.75|12|1.5|3", File.ReadAllText(files(1)))
        Assert.Equal("2", FDb.MyMallNEX.AutoRunningNo)
        AssertProcessLogged(DocDate.AddDays(-1), DocDate)
    End Sub

    <Fact>
    Public Sub NEXLeavesOutAnUnreachableTerminal()
        UseNEX()
        ' Submitting the day before first takes running number 1, so DocDate's file carries 2.
        Submit(New SubmitSalesNEX, DocDate.AddDays(-1))
        Sale(SqlStandIn.POSDatabase, "S1", 9, 100)
        Sale("POS01", "A1", 10, 20)
        Sale("POS02", "B1", 20, 30)
        ' POS02's login stops opening. execSubmitSales then lists it as disconnected and, once the
        ' user answers Yes to go on with the connected terminals, runs StartProcess.
        Dim dr As DataRow = FDb.MyMallNEX.MallPosReg.Rows(1)
        ' The password is changed only in the settings FDb holds, without WriteProperty_MallNEX,
        ' and StartProcess runs straight after with no RefreshProperty in between.
        dr("POSDatabaseConnectionString") = dr("POSDatabaseConnectionString").ToString.Replace(SqlStandIn.Password, "wrong")
        Dim errors As New SmartAccErrMsgList
        ' This calls StartProcess directly, skipping execSubmitSales and its question; the SQL
        ' client still points at the POS database from the earlier Submit.
        Call New SubmitSalesNEX().StartProcess(DocDate, errors)

        Assert.Equal(0, errors.Count)
        ' Worked: 2 receipts, 100 + 20 = 120, with B1's 30 left out; hour 09 and pax 1 are S1's.
        Assert.Contains("NEX1|20261214|2|09|2|120|0|0|1", Directory.GetFiles(FDir, "NEX1_*.txt").Select(Function(f) File.ReadAllText(f)))
    End Sub

    ' Smart POS merges the Z-reports into one row (NoOfTransaction | TotalSales | SumCash | SumCard |
    ' SumOther | SumAmount | SumBillDiscount | SumTax | ...); TouchPOS lists the POS product's daily
    ' summary of each database (DocumentCount | TotalSales | Discount | Tax | VoidAmount).
    <Theory>
    <InlineData("Smart POS", New String() {"(3 | 150.75 | 130.5 | 20.25 | 0 | 152.25 | 1.5 | 9 | 0 | 0 | 141.75)"})>
    <InlineData("TouchPOS", New String() {"(1 | 100.50 | 1.00 | 6.00 | 70.00)", "(1 | 20.25 | 0.50 | 1.00 | 0.00)", "(1 | 30.00 | 0.00 | 2.00 | 0.00)"})>
    Public Sub TheStarlingWritesHourlyFileAndZReportOfServerAndTerminals(ByVal strPOSProduct As String, ByVal zReportRows() As String)
        UseMall(SmartUserSystemSetting.SystemMallName.theStarling)
        ' Set after UseMall, which writes "Smart POS", so the theory's product decides which
        ' Z-report is written.
        FDb.POSProduct = strPOSProduct
        FDb.WriteProperty()
        FDb.WriteProperty_MalltheStarling(New MalltheStarling With {.TenantID = "STR1", .FileExportDirectory = FDir, .IsUploadToFtp = "N", .MallFtpPortNo = "21",
                                                                    .MallFtpAddress = "", .MallFtpUserName = "", .MallFtpPassword = "",
                                                                    .SalesSubmissionEffectiveDate = New Date(2026, 12, 1), .MallPosReg = Terminals()})
        FDb.RefreshProperty()
        Sale(SqlStandIn.POSDatabase, "S1", 10, 100.5D, 6, 1, 2)
        Sale(SqlStandIn.POSDatabase, "S2", 10, 70, 4, strVoid:="Y")
        ' A1 is paid by card and the rest in cash, giving the Smart POS row cash 100.5 + 30 =
        ' 130.5 and card 20.25.
        Sale("POS01", "A1", 10, 20.25D, 1, 0.5D, 1, strCardType:="VISA")
        Sale("POS02", "B1", 15, 30, 2, 0, 3)

        Submit(New SubmitSalestheStarling, DocDate.AddDays(-1), DocDate)

        ' A file a day; day 14 counted from the effective date 2026-12-01.
        Dim files() As String = Directory.GetFiles(FDir, "STR1_*.csv").OrderBy(Function(f) f).ToArray()
        Assert.Equal(2, files.Length)
        Assert.StartsWith("STR1|20261213|13|00|", File.ReadAllText(files(0)))
        ' Worked hour 10: 2 receipts; 100.5 + 20.25 = 120.75; tax 6 + 1 = 7; discount 1.5; voided
        ' S2's 70; pax 2 + 1 = 3.
        Assert.Equal(HourLines("STR1|20261214|14|{0}|", "0|0.00|0.00|0.00|0.00|0", New Dictionary(Of Integer, String) From {{10, "2|120.75|7.00|1.50|70.00|3"}, {15, "1|30.00|2.00|0.00|0.00|3"}}),
                     File.ReadAllText(files(1)))
        ' The PDF is read as text, so each expected row must appear literally in the file's bytes.
        Dim strPdf As String = File.ReadAllText(Path.Combine(FDir, "STR1_20261214_ZRPT.pdf"))
        Assert.StartsWith("%PDF", strPdf)
        Assert.All(zReportRows, Sub(strRow) Assert.Contains(strRow, strPdf))
        AssertProcessLogged(DocDate.AddDays(-1), DocDate)
    End Sub

    ''' <summary>
    ''' Worked hour 10 from S1, A1 and A2, with S2 void: sales 100.5 + 20.25 + 30 = 150.75; GST 6 +
    ''' 1 + 1 = 8; discount 1.5; pax 4. By payment, S1 gives cash 100.50, A1 gives Visa 20.25, and
    ''' A2's JCB lands in others as 30.00. Hour 15 holds only B1, 30.00 under NETS.
    ''' </summary>
    Private Sub AssertHourlyPaymentFile(ByVal strFile As String, ByVal strTenant As String)
        ' EID|run no.|date|hour|receipts|sales|GST|discount|service charge|pax|cash|NETS|Visa|Master|Amex|voucher|others|GST registered
        Assert.Equal(HourLines(strTenant & "|1|20261214|{0}|", "0|0.00|0.00|0.00|0.00|0|0.00|0.00|0.00|0.00|0.00|0.00|0.00|N",
                               New Dictionary(Of Integer, String) From {{10, "3|150.75|8.00|1.50|0.00|4|100.50|0.00|20.25|0.00|0.00|0.00|30.00|N"}, {15, "1|30.00|2.00|0.00|0.00|3|0.00|30.00|0.00|0.00|0.00|0.00|0.00|N"}}),
                     File.ReadAllText(strFile))
    End Sub

    Private Sub HourlyPaymentSales()
        Sale(SqlStandIn.POSDatabase, "S1", 10, 100.5D, 6, 1, 2)
        Sale(SqlStandIn.POSDatabase, "S2", 10, 70, strVoid:="Y")
        Sale("POS01", "A1", 10, 20.25D, 1, 0.5D, 1, strCardType:="VISA")
        Sale("POS01", "A2", 10, 30, 1, 0, 1, strCardType:="JCB")
        Sale("POS02", "B1", 15, 30, 2, 0, 3, strCardType:="NETS")
    End Sub

    <Fact>
    Public Sub RENNOTIXCityMallSumsServerAndTerminalsByHourWithPayments()
        UseMall(SmartUserSystemSetting.SystemMallName.RENNOTIXCityMall)
        ' Upload is off, so the file stays in FDir.
        FDb.WriteProperty_MallRENNOTIXCityMall(New MallRENNOTIXCityMall With {.TenantID = "RCM1", .FileExportDirectory = FDir, .IsUploadToSFtp = "N", .MallSFtpPortNo = "22",
                                                                              .MallSFtpAddress = "", .MallSFtpUserName = "", .MallSFtpPassword = "", .MallSFtpRemotePath = "", .MallPosReg = Terminals()})
        FDb.RefreshProperty()
        HourlyPaymentSales()

        Submit(New SubmitSalesRENNOTIXCityMall, DocDate)

        AssertHourlyPaymentFile(ExportedFile("HRCM1_20261214.txt"), "RCM1")
        Assert.Equal("1", FDb.MyMallRENNOTIXCityMall.AutoRunningNo)
        AssertProcessLogged(DocDate)
    End Sub

    ''' <summary>
    ''' An sshd on a free port of 127.0.0.1 with the account sftptest / sftppass that .ci/run
    ''' creates; returns the port. Dispose stops it.
    ''' </summary>
    Private Function StartSftpServer() As Integer
        Dim strSsh As String = Path.Combine(FDir, "ssh")
        Directory.CreateDirectory(strSsh)
        ' Starts a program, waits for it to end and requires exit code 0.
        Dim run = Sub(strFile As String, strArgs As String)
                      Using p As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo(strFile, strArgs) With {.UseShellExecute = False})
                          p.WaitForExit()
                          Assert.Equal(0, p.ExitCode)
                      End Using
                  End Sub
        ' -N "" gives a host key without a passphrase, and -q suppresses output.
        run("ssh-keygen", "-q -t ed25519 -N """" -f " & strSsh & "/host_key")
        ' Binding port 0 lets the system pick a free port, which is read and then released for
        ' sshd to take.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        ' Set before sshd starts, so Dispose can kill it even if the wait below times out.
        FSshdPidFile = strSsh & "/sshd.pid"
        File.WriteAllText(strSsh & "/sshd_config", String.Join(vbLf, {"Port " & port, "ListenAddress 127.0.0.1", "HostKey " & strSsh & "/host_key",
            "PidFile " & FSshdPidFile, "PasswordAuthentication yes", "KbdInteractiveAuthentication no", "UsePAM no", "PermitRootLogin no",
            "Subsystem sftp internal-sftp"}) & vbLf)
        ' Without -D, sshd detaches and the started process exits, so run returns while the daemon
        ' keeps listening; -E writes its log into the ssh folder.
        run("/usr/sbin/sshd", "-f " & strSsh & "/sshd_config -E " & strSsh & "/sshd.log")
        ' Up to 100 tries, 100 ms apart (about 10 seconds), until a connection succeeds.
        For i As Integer = 1 To 100
            Try
                Using c As New Net.Sockets.TcpClient("127.0.0.1", port)
                    Return port
                End Using
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Throw New TimeoutException("No sshd on port " & port)
    End Function

    <Fact>
    Public Sub DesignVillageSumsServerAndTerminalsByHourWithPaymentsAndSendsItBySftp()
        Dim strRemote As String = Path.Combine(FDir, "in")
        Directory.CreateDirectory(strRemote)
        ' sftptest is a separate account writing into strRemote under FDir, so both folders get
        ' mode 777.
        Diagnostics.Process.Start("chmod", "777 " & FDir & " " & strRemote).WaitForExit()
        Dim port As Integer = StartSftpServer()
        UseMall(SmartUserSystemSetting.SystemMallName.DesignVillage)
        FDb.WriteProperty_MallDesignVillage(New MallDesignVillage With {.TenantID = "DV1", .FileExportDirectory = FDir, .IsUploadToSFtp = "Y", .MallSFtpPortNo = port.ToString,
                                                                        .MallSFtpAddress = "127.0.0.1", .MallSFtpUserName = "sftptest", .MallSFtpPassword = "sftppass",
                                                                        .MallSFtpRemotePath = strRemote, .MallPosReg = Terminals()})
        FDb.RefreshProperty()
        HourlyPaymentSales()

        Submit(New SubmitSalesDesignVillage, DocDate)

        ' Sent to the server's folder, then moved to sent.
        AssertHourlyPaymentFile(Path.Combine(strRemote, "HDV1_20261214.txt"), "DV1")
        ' The sent copy must match the uploaded one byte for byte.
        Assert.Equal(File.ReadAllText(Path.Combine(strRemote, "HDV1_20261214.txt")), File.ReadAllText(Path.Combine(FDir, "sent", "HDV1_20261214.txt")))
        Assert.False(File.Exists(Path.Combine(FDir, "HDV1_20261214.txt")))
        Assert.Equal("1", FDb.MyMallDesignVillage.AutoRunningNo)
        AssertProcessLogged(DocDate)
    End Sub

    <Fact>
    Public Sub BedokMallAddsTerminalTotalsIntoOneRecord()
        UseMall(SmartUserSystemSetting.SystemMallName.BedokMall)
        FDb.WriteProperty_MallBedokMall(New MallBedokMall With {.TenantID = "BDK1", .FileExportDirectory = FDir, .IsUploadToFtp = "N", .MallFtpPortNo = "21",
                                                                .MallFtpAddress = "", .MallFtpUserName = "", .MallFtpPassword = "", .MallPosReg = Terminals()})
        FDb.RefreshProperty()
        ' Only non-void sales count: 1000.5 + 200.25 + 34 = 1234.75, which padded to 11 characters
        ' reads 00001234.75.
        Sale(SqlStandIn.POSDatabase, "S1", 10, 1000.5D)
        Sale(SqlStandIn.POSDatabase, "S2", 11, 70, strVoid:="Y")
        Sale("POS01", "A1", 12, 200.25D)
        Sale("POS02", "B1", 13, 34)

        Submit(New SubmitSalesBedokMall, DocDate)

        ' The stored running number 0 gives file 001; the total is cut to its last 11 characters.
        Assert.Equal("DBDK12026121400001234.75", File.ReadAllText(ExportedFile("DBDK1.001.txt")))
        ' Bedok reads the running number from the file at every submission.
        Dim ds As New DataSet
        ' The running number is read from FDb.DatasetFile, the main dataset, which this class does
        ' not redirect.
        ds.ReadXml(FDb.DatasetFile)
        Assert.Equal("1", ds.Tables("AcMallBedokMall").Rows(0)("AutoRunningNo"))
        AssertProcessLogged(DocDate)
    End Sub

    <Fact>
    Public Sub JohorPremiumOutletsWritesItemRecordsInUnicode()
        UseMall(SmartUserSystemSetting.SystemMallName.JohorPremiumOutlets)
        FDb.WriteProperty_MallJPO(New MallJPO With {.TenantID = "JPO1", .FileExportDirectory = FDir, .IsUploadToFtp = "N", .MallFtpPortNo = "22",
                                                    .MallFtpAddress = "", .MallFtpUserName = "", .MallFtpPassword = "", .MallFtpRemotePath = ""})
        FDb.RefreshProperty()
        ' R0, at -14 hours, falls at 10:15 the day before and is the last receipt before the day.
        Sale(SqlStandIn.POSDatabase, "R0", -14, 10)
        Sale(SqlStandIn.POSDatabase, "R1", 10, 25, 1, 0, 2)
        ' R1's lines come to 2 × 10 + 1 × 5 = 25, its Amount.
        Line(SqlStandIn.POSDatabase, "R1", 1, "111", 2, 10)
        Line(SqlStandIn.POSDatabase, "R1", 2, "222", 1, 5)
        Sale(SqlStandIn.POSDatabase, "R2", 11, 8, strCardType:="VISA")
        Line(SqlStandIn.POSDatabase, "R2", 1, "111", 1, 8)
        ' A voided receipt of the day, its date written as a literal.
        FSql.Execute(SqlStandIn.POSDatabase, "INSERT INTO dbo.AcCSM (DocumentNo, DocumentDate, DocumentTime, Terminal, Cashier, Amount, IsVoid) VALUES ('R3', '2026-12-14', '2026-12-14 12:00:00', '02', 'BOB', 5, 'Y')")

        Submit(New SubmitSalesJohorPremiumOutlets, DocDate)

        ' The terminal and the OPENED receipt come from the last receipt before the day.
        Dim strFile As String = ExportedFile("tJPO1_OS_1_2612140000.txt")
        Dim bytes() As Byte = File.ReadAllBytes(strFile)
        ' Leading bytes FF FE are the byte order mark of little-endian UTF-16, which
        ' Encoding.Unicode then reads.
        Assert.Equal({CByte(&HFF), CByte(&HFE)}, bytes.Take(2).ToArray())
        Dim lines() As String = File.ReadAllLines(strFile, Text.Encoding.Unicode)
        Assert.StartsWith("1|OPENED|JPO1|OS|R0|1|", lines(0))
        ' Record codes by line: the opening 1; R1 as 101, its two items as 111, then 121 and 131;
        ' R2 the same with one item; then a closing 1. Voided R3 gets no records.
        Assert.Equal({"1", "101", "111", "111", "121", "131", "101", "111", "121", "131", "1"}, lines.Select(Function(l) l.Split("|"c)(0)).ToArray())
        ' 10:15:00 is DocumentTime, hour 10 plus the 15 minutes Sale adds, and ANN is the cashier
        ' Sale writes.
        Assert.StartsWith("101|R1|1|20261214|10:15:00|ANN|", lines(1))
        ' Amounts read through ISNULL and CASE keep their numeric(18,4) columns' scale, as SQL Server gives them.
        Assert.Equal("111|STK-111|2.0000|10.0000|10.0000||NA||0.0000|COM|NA|||20.0000|0.0000|$|0|", lines(2))
        ' This line carries R1's Amount, 25.0000.
        Assert.Equal("121|25.0000|0.0000|0|0.0000|1.0000|E|N||0|0|0.0000", lines(4))
        AssertProcessLogged(DocDate)
    End Sub

    <Fact>
    Public Sub ValmebexSubmitsAWeekByProduct()
        FDb.POSProduct = "Smart POS"
        ' With this set to "Y", AssertProcessLogged reads AcMallBrandOutletProcessLog.
        FDb.EnableBrandOutletSalesIntegration = "Y"
        FDb.BrandOutletNameToIntegrate = SmartUserSystemSetting.GetSystemBrandOutletName(SmartUserSystemSetting.SystemBrandOutletName.Valmebex)
        FDb.WriteProperty()
        FDb.WriteProperty_BrandOutletValmebex(New BrandOutletValmebex With {.SoldToID = "SOLD1", .ShipToID = "SHIP1", .TradingPartnerILN = "TP1", .ValmebexILN = "VX1",
                                                                            .FileExportDirectory = FDir, .IsUploadToSFtp = "N", .BrandOutletSFtpAddress = "", .BrandOutletSFtpPortNo = "22",
                                                                            .BrandOutletSFtpUserName = "", .BrandOutletSFtpPassword = "", .BrandOutletSFtpRemotePath = ""})
        FDb.RefreshProperty()
        ' Sunday 2026-12-06 to Saturday 2026-12-12; the sales of 2026-12-14 lie outside the week.
        Sale(SqlStandIn.POSDatabase, "W1", -190, 25)
        Line(SqlStandIn.POSDatabase, "W1", 1, "B222", 1, 5)
        Line(SqlStandIn.POSDatabase, "W1", 2, "B111", 2, 10)
        ' -60 hours is 2 days and 12 hours back: 12:15 on the Friday, inside the week.
        Sale(SqlStandIn.POSDatabase, "W2", -60, 30)
        Line(SqlStandIn.POSDatabase, "W2", 1, "B111", 3, 10)
        ' X1 falls on DocDate, outside the week, so B333 must not appear.
        Sale(SqlStandIn.POSDatabase, "X1", 10, 99)
        Line(SqlStandIn.POSDatabase, "X1", 1, "B333", 1, 99)

        ' True selects the brand outlet date editors and execSubmitBrandOutletSales.
        Submit(New SubmitBrandOutletSalesValmebex, New Date(2026, 12, 6), New Date(2026, 12, 12), True)

        Dim lines() As String = File.ReadAllLines(ExportedFile("SALESO_SOLD1_SHIP1_20261206_20261212.txt"))
        Assert.Equal(6, lines.Length)
        Assert.StartsWith("MSG,TP1,VX1,", lines(0))
        Assert.EndsWith(",1,SALESO", lines(0))
        Assert.StartsWith("HDR,261206T261212,20261212,SOLD1,SHIP1,", lines(1))
        ' Worked: B111 sums 2 + 3 = 5 units and 20 + 30 = 50.00 at 10.00 each; B222 is 1 unit at
        ' 5.00. B111 comes first even though W1 lists B222 first.
        Assert.Equal({"DTL,1,,B111,5.00,50.00,10.00", "DTL,2,,B222,1.00,5.00,5.00", "TRL,4,261206T261212", "END,1,1"}, lines.Skip(2).Take(4).ToArray())
        ' Range(6, 7) gives days 6 through 12, and all seven are logged even though only two have
        ' sales.
        AssertProcessLogged(Enumerable.Range(6, 7).Select(Function(d) New Date(2026, 12, d)).ToArray())
    End Sub
End Class
