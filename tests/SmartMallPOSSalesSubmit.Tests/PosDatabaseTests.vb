Imports SmartMallPOSSalesSubmit

''' <summary>
''' xUnit creates one SqlStandIn for the whole class and passes it to the constructor of each test,
''' so every test here shares the same server and POS database.
''' </summary>
Public Class PosDatabaseTests
    Implements IClassFixture(Of SqlStandIn)

    Private ReadOnly FSql As SqlStandIn

    ''' <summary>
    ''' Runs before each test. It points SmartSQLClient back at the connection string from the
    ''' settings, because WrongPasswordFailsTestConnection leaves it on a bad password. It also
    ''' empties AcMallProcessLog, so the dashboard rows depend only on what the current test
    ''' inserts.
    ''' </summary>
    Public Sub New(ByVal sql As SqlStandIn)
        FSql = sql
        SmartSQLClient.ReInitInstance(SmartClientEmbeddedDB.Instance.POSDatabaseConnectionString)
        FSql.Execute(SqlStandIn.POSDatabase, "DELETE FROM dbo.AcMallProcessLog")
    End Sub

    <Fact>
    Public Sub WrongPasswordFailsTestConnection()
        ' Swaps the real password in the connection string for "wrong". The assertion needs
        ' TestConnection to report False rather than throw.
        SmartSQLClient.ReInitInstance(FSql.Server.ConnectionString(SqlStandIn.POSDatabase).Replace(SqlStandIn.Password, "wrong"))
        Assert.False(SmartSQLClient.Instance.TestConnection())
    End Sub

    <Fact>
    Public Sub SharedScriptRerunsAndDashboardShowsOneRowADayUntilCleared()
        Dim strScript As String = Path.Combine(FSql.Folder, "Mall API", "Script", "Shared.sql")
        ' A second run must also return no errors. This shows the script can run again on a
        ' database where its objects already exist, which the dashboard's Load relies on.
        Assert.Equal("", FSql.RunScript(SqlStandIn.POSDatabase, strScript))
        Assert.Equal("", FSql.RunScript(SqlStandIn.POSDatabase, strScript))
        ' The mall log gets only the second day of the three-day range, and the brand outlet log
        ' gets only the first day. This is where the expected flags "NYN" and "YNN" come from.
        FSql.Execute(SqlStandIn.POSDatabase, "INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime) VALUES (@p0, @p1, @p2)",
                     New Date(2026, 11, 2), New Date(2026, 11, 3), New Date(2026, 11, 3, 8, 0, 0))
        FSql.Execute(SqlStandIn.POSDatabase, "INSERT INTO dbo.AcMallBrandOutletProcessLog(DocumentDate, LastProcessDate, LastProcessTime) VALUES (@p0, @p1, @p2)",
                     New Date(2026, 11, 1), New Date(2026, 11, 3), New Date(2026, 11, 3, 8, 0, 0))

        ' The Submission Dashboard's own loads (its Load reruns Shared.sql); each Clear item runs its
        ' procedure after a Yes/No question, so the test runs that procedure itself.
        Using frm As New smpsi70020SubmissionHistory
            frm.Show()
            frm.dtStart.DateTime = New Date(2026, 11, 1)
            frm.dtEnd.DateTime = New Date(2026, 11, 3)
            frm.dtBrandOutletStart.DateTime = New Date(2026, 11, 1)
            frm.dtBrandOutletEnd.DateTime = New Date(2026, 11, 3)
            For Each strProc As String In {"pfMallDashboard", "pfMallBrandOutletDashboard"}
                ' The two load methods are non-public, so they are found by reflection and invoked
                ' on the shown form.
                Dim load As Reflection.MethodInfo = GetType(smpsi70020SubmissionHistory).GetMethod(If(strProc = "pfMallDashboard", "doLoadData", "doLoadBrandOutletData"), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Dim grd As DevExpress.XtraGrid.GridControl = If(strProc = "pfMallDashboard", frm.grdMaster, frm.grdBrandOutletMaster)
                ' Character i is the IsSubmitted expected for day i. Example: for pfMallDashboard,
                ' "NYN" puts Y only at index 1, the logged second day.
                Dim strSubmitted As String = If(strProc = "pfMallDashboard", "NYN", "YNN")
                load.Invoke(frm, Nothing)
                Dim dt As DataTable = grd.DataSource
                ' Each dashboard returns one row per day of the range, including days with no log
                ' entry.
                Assert.Equal(3, dt.Rows.Count)
                For i As Integer = 0 To 2
                    Assert.Equal(New Date(2026, 11, 1 + i), CDate(dt.Rows(i)("DocumentDate")))
                    Assert.Equal(strSubmitted(i).ToString, dt.Rows(i)("IsSubmitted").ToString)
                Next

                ' The procedure the Clear item would run after its Yes/No question. Afterwards the
                ' dashboard still has three rows, all "N".
                Call New SmartSQLClientCommand("exec dbo." & strProc & "Clear").ExecuteNonQueryCommand()
                load.Invoke(frm, Nothing)
                dt = grd.DataSource
                Assert.Equal(3, dt.Rows.Count)
                Assert.All(dt.Rows.Cast(Of DataRow), Sub(r) Assert.Equal("N", r("IsSubmitted").ToString))
            Next
        End Using
        ' After both Clear procedures have run, the brand outlet log table is empty.
        Assert.Equal(0, FSql.Query(SqlStandIn.POSDatabase, "SELECT * FROM dbo.AcMallBrandOutletProcessLog").Rows.Count)
    End Sub
End Class
