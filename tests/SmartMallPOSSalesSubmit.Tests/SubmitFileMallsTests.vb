Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports SLR.SmartAccModule.SharedClass
Imports SmartMallPOSSalesSubmit

''' <summary>
''' One submission a mall of the file malls (Gurney Plaza, Queens Bay Mall, Sungei Wang Plaza, The
''' Mines, Bangsar Village, Atria Shopping Gallery, Paradigm Mall, East Coast Mall, West Coast Plaza,
''' Quill City Mall with its FTP upload, KLIA2) over two days of POS sales: the mall's settings written
''' through the program's WriteProperty_Mall..., the submission run through the form's own
''' execSubmitSales, as btnSubmit_Click runs it after the licence check.
''' </summary>
Public Class SubmitFileMallsTests
    Implements IClassFixture(Of SqlStandIn), IDisposable

    ''' <summary>
    ''' The shared server fixture, the same instance for every test of this class.
    ''' </summary>
    Private ReadOnly FSql As SqlStandIn
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own export folder with a
    ''' "sent" subfolder, and Dispose removes it.
    ''' </summary>
    Private ReadOnly FDir As String = NewFolder()

    ''' <summary>
    ''' Runs before each test. It reloads the same four sales and empties the process log, so
    ''' LoggedDays shows only the days this test submitted.
    ''' </summary>
    Public Sub New(ByVal sql As SqlStandIn)
        FSql = sql
        InsertSales(FSql, SqlStandIn.POSDatabase)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(FDir, True)
    End Sub

    Private Shared ReadOnly Day1 As New Date(2026, 12, 1)
    Private Shared ReadOnly Day2 As New Date(2026, 12, 2)

    ''' <summary>Day 1: two sales and a voided one; day 2: one sale.</summary>
    Private Shared Sub InsertSales(ByVal sql As SqlStandIn, ByVal strDatabase As String)
        sql.Execute(strDatabase, "DELETE FROM dbo.AcCSM")
        ' The fields are DocumentNo, DocumentDate, Amount, Discount, Tax, RoundAmt and IsVoid. The
        ' expected files count day 1 as 2 sales for 30.00 (10.25 + 19.75), leaving out the voided
        ' CS0003 at 99.99. Day 2 is 1 sale for 5.15.
        For Each r As Object() In {New Object() {"CS0001", Day1.AddHours(10), 10.25, 1.0, 0.6, 0.0, "N"},
                                  New Object() {"CS0002", Day1.AddHours(15), 19.75, 0.0, 1.2, 0.05, "N"},
                                  New Object() {"CS0003", Day1.AddHours(16), 99.99, 0.0, 5.0, 0.0, "Y"},
                                  New Object() {"CS0004", Day2.AddHours(9), 5.15, 0.0, 0.3, 0.0, "N"}}
            ' r is an Object() passed straight as the ParamArray, so its seven items become @p0 to
            ' @p6. The terminal is fixed as 'POS01', which the West Coast file names carry.
            sql.Execute(strDatabase, "INSERT INTO dbo.AcCSM (DocumentNo, DocumentDate, Terminal, Amount, Discount, Tax, RoundAmt, IsVoid) VALUES (@p0, @p1, 'POS01', @p2, @p3, @p4, @p5, @p6)", r)
        Next
        ' The log is always in the main POS database, whatever strDatabase is.
        sql.Execute(SqlStandIn.POSDatabase, "DELETE FROM dbo.AcMallProcessLog")
    End Sub

    ''' <summary>
    ''' Saves the mall's settings (tenant T01, export folder, FTP upload when a port is given) as its
    ''' settings form does, and returns the program's SubmitSales class for it.
    ''' </summary>
    Private Shared Function Configure(ByVal strMall As String, ByVal strDir As String, Optional ByVal intFtpPort As Integer = 0) As SubmitSalesBased
        ' Types and the writer are found by name. Example: "GurneyPlaza" gives MallGurneyPlaza,
        ' WriteProperty_MallGurneyPlaza and SubmitSalesGurneyPlaza. A name without such a type
        ' makes GetType return Nothing, and CreateInstance then throws.
        Dim asm As Assembly = GetType(SubmitSalesBased).Assembly
        Dim mall As Object = Activator.CreateInstance(asm.GetType("SmartMallPOSSalesSubmit.Mall" & strMall))
        ' Every String property starts as "", so none stays Nothing when the settings are written.
        For Each p As PropertyInfo In mall.GetType().GetProperties()
            If p.PropertyType Is GetType(String) Then p.SetValue(mall, "")
        Next
        ' mall is typed Object, so these assignments are late-bound and work on any mall class
        ' that has these properties.
        mall.TenantID = "T01"
        mall.FileExportDirectory = strDir
        ' Only mall classes with IsUploadToFtp get FTP fields. The default port 0 stores "N", so
        ' there is no upload.
        If mall.GetType().GetProperty("IsUploadToFtp") IsNot Nothing Then
            mall.IsUploadToFtp = If(intFtpPort > 0, "Y", "N")
            mall.MallFtpAddress = "127.0.0.1"
            mall.MallFtpPortNo = intFtpPort.ToString
            mall.MallFtpUserName = "user"
            mall.MallFtpPassword = "pass"
        End If
        ' RefreshProperty follows the write so that the submission class created next reads the
        ' saved settings.
        CallByName(SmartClientEmbeddedDB.Instance, "WriteProperty_Mall" & strMall, CallType.Method, mall)
        SmartClientEmbeddedDB.Instance.RefreshProperty()
        Return CType(Activator.CreateInstance(asm.GetType("SmartMallPOSSalesSubmit.SubmitSales" & strMall)), SubmitSalesBased)
    End Function

    ''' <summary>Runs the form's execSubmitSales over the days; the run must not abort.</summary>
    Private Shared Function Submit(ByVal proc As SubmitSalesBased, ByVal dtFrom As Date, ByVal dtTo As Date) As SmartAccErrMsgList
        ' Points SmartSQLClient at the POS connection string held in the settings, the database
        ' InsertSales filled.
        SmartSQLClient.ReInitInstance(SmartClientEmbeddedDB.Instance.POSDatabaseConnectionString)
        Using frm As New smpsi40010SubmitSales
            Dim t As Type = GetType(smpsi40010SubmitSales)
            Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
            ' dtStart and dtEnd are non-public, so they are reached by reflection, and .DateTime
            ' is set late-bound.
            t.GetProperty("dtStart", flags).GetValue(frm).DateTime = dtFrom
            t.GetProperty("dtEnd", flags).GetValue(frm).DateTime = dtTo
            Dim args() As Object = {proc, True}
            Dim result As SmartAccErrMsgList = t.GetMethod("execSubmitSales", flags).Invoke(frm, args)
            Assert.True(CBool(args(1)))
            Return result
        End Using
    End Function

    Private Shared Function NewFolder() As String
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "mall-" & Guid.NewGuid.ToString("N"))
        ' CreateDirectory also creates the parent folder, so one call makes both the export folder
        ' and its "sent" subfolder.
        Directory.CreateDirectory(Path.Combine(strDir, "sent"))
        Return strDir
    End Function

    Private Shared Function LoggedDays(ByVal sql As SqlStandIn) As Date()
        ' Sorted by DocumentDate because the callers compare against {Day1, Day2} in order, one
        ' entry per submitted day.
        Return sql.Query(SqlStandIn.POSDatabase, "SELECT DocumentDate FROM dbo.AcMallProcessLog ORDER BY DocumentDate").Rows.Cast(Of DataRow).Select(Function(r) CDate(r(0))).ToArray()
    End Function

    <Theory>
    <InlineData("GurneyPlaza", "T01_261201_D_01.csv", "T01_261202_D_02.csv")>
    <InlineData("QueensBayMall", "T01_261201_D_01.csv", "T01_261202_D_02.csv")>
    <InlineData("SungeiWangPlaza", "T01_261201_D_01.csv", "T01_261202_D_02.csv")>
    <InlineData("TheMines", "T01_261201_D_01.csv", "T01_261202_D_02.csv")>
    <InlineData("BangsarVillage", "T01_01122026.txt", "T01_02122026.txt")>
    <InlineData("AtriaShoppingGallery", "T01_01122026.txt", "T01_02122026.txt")>
    Public Sub CsvMallWritesADayFileAndLogsTheDay(ByVal strMall As String, ByVal strFile1 As String, ByVal strFile2 As String)
        ' Both days are submitted in one run. Each day goes to its own file, named as the
        ' InlineData gives.
        Dim errors As SmartAccErrMsgList = Submit(Configure(strMall, FDir), Day1, Day2)

        Assert.Equal("", errors.Text)
        ' One line per day: tenant, date as yyyyMMdd, sale count and total. Worked: 2 sales, 10.25
        ' + 19.75 = 30.00.
        Assert.Equal("T01,20261201,2,30.00" & Environment.NewLine, File.ReadAllText(Path.Combine(FDir, strFile1)))
        Assert.Equal("T01,20261202,1,5.15" & Environment.NewLine, File.ReadAllText(Path.Combine(FDir, strFile2)))
        Assert.Equal({Day1, Day2}, LoggedDays(FSql))
    End Sub

    <Fact>
    Public Sub ParadigmNamesEachResubmissionOfADayWithTheNextLetter()
        Dim proc As SubmitSalesBased = Configure("ParadigmMall", FDir)
        ' Submits both days, then day 1 again. The second file for a day takes the next letter, A
        ' then B.
        Submit(proc, Day1, Day2)
        Dim errors As SmartAccErrMsgList = Submit(proc, Day1, Day1)

        Assert.Equal("", errors.Text)
        Assert.Equal("T01,20261201,2,30.00" & Environment.NewLine, File.ReadAllText(Path.Combine(FDir, "T01_20261201_A.txt")))
        Assert.Equal("T01,20261201,2,30.00" & Environment.NewLine, File.ReadAllText(Path.Combine(FDir, "T01_20261201_B.txt")))
        Assert.Equal("T01,20261202,1,5.15" & Environment.NewLine, File.ReadAllText(Path.Combine(FDir, "T01_20261202_A.txt")))
        Dim dt As DataTable = FSql.Query(SqlStandIn.POSDatabase, "SELECT DocumentDate, PrintCount FROM dbo.AcMallProcessLog ORDER BY DocumentDate")
        ' PrintCount rises with each resubmission: day 1 was submitted twice and day 2 once. The
        ' log still keeps one row per day.
        Assert.Equal({"2", "1"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r("PrintCount").ToString).ToArray())
        Assert.Equal({Day1, Day2}, LoggedDays(FSql))
    End Sub

    <Fact>
    Public Sub EastCoastWritesOneRecordUnderTheNextRunningNumber()
        Dim errors As SmartAccErrMsgList = Submit(Configure("EastCoastMall", FDir), Day1, Day2)

        Assert.Equal("", errors.Text)
        ' One fixed-width record with no line break: a leading text that matches the file name,
        ' the date as yyyyMMdd and the total padded to 11 characters, 00000030.00. The file
        ' extension moves from 000 to 001 for the second day.
        Assert.Equal("DT012026120100000030.00", File.ReadAllText(Path.Combine(FDir, "DT01.000.txt")))
        Assert.Equal("DT012026120200000005.15", File.ReadAllText(Path.Combine(FDir, "DT01.001.txt")))
        Assert.Equal({Day1, Day2}, LoggedDays(FSql))
    End Sub

    <Fact>
    Public Sub WestCoastWritesThePipeLineUnderTheNextReceiptNumber()
        Dim errors As SmartAccErrMsgList = Submit(Configure("WestCoastPlaza", FDir), Day1, Day2)

        Assert.Equal("", errors.Text)
        ' Names are "d", tenant, terminal, receipt number, then ten digits. Ordering by name puts
        ' receipt 1 before receipt 2.
        Dim files() As String = Directory.GetFiles(FDir, "dT01_POS01_*.txt").Select(AddressOf Path.GetFileName).OrderBy(Function(f) f).ToArray()
        Assert.Equal(2, files.Length)
        Assert.Matches("^dT01_POS01_1_\d{10}\.txt$", files(0))
        Assert.Matches("^dT01_POS01_2_\d{10}\.txt$", files(1))
        ' Worked from day 1's rows: 31.00 is the 30.00 Amount plus the 1.00 Discount, 1.80 = 0.6 +
        ' 1.2 tax, 1.00 discount, 0.05 rounding and 30.00 net. The receipt number 1 matches the
        ' file name, and CS0001 and CS0002 are the day's first and last documents.
        Assert.Equal("T01|POS01|20261201|1|CS0001|CS0002|2|31.00|1.80|0|0|0|1.00|0.05|30.00", File.ReadAllText(Path.Combine(FDir, files(0))))
        Assert.Equal("T01|POS01|20261202|2|CS0004|CS0004|1|5.15|0.30|0|0|0|0.00|0.00|5.15", File.ReadAllText(Path.Combine(FDir, files(1))))
        Assert.Equal({Day1, Day2}, LoggedDays(FSql))
    End Sub

    <Fact>
    Public Sub QuillCityUploadsTheZipByFtpAndMovesBothFilesToSent()
        Dim strRoot As String = NewFolder()
        ' Port 0 lets the OS choose a free port. The listener is stopped right away so the FTP
        ' server can bind that port.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim intPort As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        ' Starts a pyftpdlib server with write access (-w), rooted at strRoot, with the user and
        ' password Configure stores. Stderr is redirected and read asynchronously, so a full pipe
        ' cannot block the server.
        Dim ftpd As Process = Process.Start(New ProcessStartInfo("/usr/bin/python3", String.Format("-m pyftpdlib -i 127.0.0.1 -p {0} -u user -P pass -d {1} -w", intPort, strRoot)) With {.UseShellExecute = False, .RedirectStandardError = True})
        ftpd.BeginErrorReadLine()
        Try
            ' Waits for the server to accept connections, for up to 50 tries of 100 ms, about 5
            ' seconds.
            For i As Integer = 1 To 50
                Try
                    Using c As New TcpClient("127.0.0.1", intPort)
                    End Using
                    Exit For
                Catch ex As SocketException
                    Threading.Thread.Sleep(100)
                End Try
            Next

            Dim errors As SmartAccErrMsgList = Submit(Configure("QuillCityMall", FDir, intPort), Day1, Day2)

            Assert.Equal("", errors.Text)
            ' After the upload, each day's CSV and zip sit in "sent". The zip matches the uploaded
            ' copy byte for byte, and the export folder itself is left empty.
            Assert.Equal("T01,20261201,2,30.00" & Environment.NewLine, File.ReadAllText(Path.Combine(FDir, "sent", "T01-01122026.csv")))
            Assert.Equal("T01,20261202,1,5.15" & Environment.NewLine, File.ReadAllText(Path.Combine(FDir, "sent", "T01-02122026.csv")))
            For Each strZip As String In {"T01-01122026.zip", "T01-02122026.zip"}
                Assert.Equal(File.ReadAllBytes(Path.Combine(FDir, "sent", strZip)), File.ReadAllBytes(Path.Combine(strRoot, strZip)))
            Next
            Assert.Empty(Directory.GetFiles(FDir))
            Assert.Equal({Day1, Day2}, LoggedDays(FSql))
        Finally
            ' The server is stopped and awaited before its root folder is deleted.
            ftpd.Kill()
            ftpd.WaitForExit()
            Directory.Delete(strRoot, True)
        End Try
    End Sub

    <Fact>
    Public Sub KliaMergesTheTerminalsSalesIntoTheDayFile()
        ' A terminal database with one sale of its own on day 1.
        Dim strTerminal As String = FSql.CreateDatabase("KliaTerminal1")
        ' The terminal database gets one sale of its own, 7.25 on day 1. The expected day files
        ' get a second line per day for this terminal.
        FSql.Execute("KliaTerminal1", "DELETE FROM dbo.AcCSM")
        FSql.Execute("KliaTerminal1", "INSERT INTO dbo.AcCSM (DocumentNo, DocumentDate, Amount) VALUES ('T10001', @p0, 7.25)", Day1.AddHours(11))
        ' The registration table carries only the description and connection string of the one
        ' terminal.
        Dim reg As New DataTable("AcMallKLIA2PosReg")
        reg.Columns.Add("POSDescription") : reg.Columns.Add("POSDatabaseConnectionString")
        reg.Rows.Add("Terminal 1", strTerminal)
        Dim db As SmartClientEmbeddedDB = SmartClientEmbeddedDB.Instance
        db.WriteProperty_MallKLIA(New MallKLIA With {.TenantID = "T01", .FileExportDirectory = FDir, .IsUploadToFtp = "N", .MallFtpAddress = "",
                                  .MallFtpPortNo = "21", .MallFtpUserName = "", .MallFtpPassword = "", .MallPosReg = reg})
        ' Set for this test only. The Finally block writes "Smart POS" back, because later tests
        ' read the same settings file.
        db.POSProduct = "TouchPOS"
        db.WriteProperty()
        db.RefreshProperty()
        ' What an activated licence for two users gives: the server and one POS terminal.
        Dim intUserCount As Integer = SmartLicenseInfo.Instance.ProductLicenseUserCount
        ' The previous user count is saved above and restored in the Finally block.
        SmartLicenseInfo.Instance.ProductLicenseUserCount = 2
        Try
            ' SubmitSalesKLIA is created directly because its settings, including the terminal
            ' table, were written just above instead of through Configure.
            Dim errors As SmartAccErrMsgList = Submit(New SubmitSalesKLIA, Day1, Day2)

            Assert.Equal("", errors.Text)
            Assert.Equal("T01,20261201,2,30.00" & Environment.NewLine & "T01,20261201,1,7.25" & Environment.NewLine, File.ReadAllText(Path.Combine(FDir, "T01_20261201.csv")))
            ' Day 2 still gets a terminal line, "0,0.00", even though the terminal had no sales
            ' that day.
            Assert.Equal("T01,20261202,1,5.15" & Environment.NewLine & "T01,20261202,0,0.00" & Environment.NewLine, File.ReadAllText(Path.Combine(FDir, "T01_20261202.csv")))
            Assert.Equal({Day1, Day2}, LoggedDays(FSql))
        Finally
            SmartLicenseInfo.Instance.ProductLicenseUserCount = intUserCount
            db.POSProduct = "Smart POS"
            db.WriteProperty()
            ' Clears the KLIA settings again so later tests in the shared settings file do not see
            ' this tenant or terminal.
            db.WriteProperty_MallKLIA(New MallKLIA With {.TenantID = "", .FileExportDirectory = "", .IsUploadToFtp = "N", .MallFtpAddress = "",
                                      .MallFtpPortNo = "21", .MallFtpUserName = "", .MallFtpPassword = ""})
            db.RefreshProperty()
        End Try
    End Sub
End Class
