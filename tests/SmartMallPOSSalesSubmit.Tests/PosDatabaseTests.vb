Imports SLR.SmartAccModule.SharedClass
Imports SmartMallPOSSalesSubmit

Public Class PosDatabaseTests
    Implements IClassFixture(Of SqlStandIn)

    Private ReadOnly FSql As SqlStandIn

    Public Sub New(ByVal sql As SqlStandIn)
        FSql = sql
        SmartSQLClient.ReInitInstance(SmartClientEmbeddedDB.Instance.POSDatabaseConnectionString)
        FSql.Execute(SqlStandIn.POSDatabase, "DELETE FROM dbo.AcMallProcessLog")
    End Sub

    <Fact>
    Public Sub ProcessLogUpsertInsertsThenUpdates()
        ' The statement every mall's StartProcess runs after a submission.
        Dim cSql As New SmartSQLClientCommand("IF NOT EXISTS (Select 1 From dbo.AcMallProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN" & vbCrLf &
            "INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime)" & vbCrLf &
            " VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t)" & vbCrLf & "END" & vbCrLf & "ELSE BEGIN" & vbCrLf &
            "UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t WHERE DocumentDate = @DocumentDate#d " & vbCrLf & "END")
        Dim errors As New SmartAccErrMsgList
        cSql.SetParameter("DocumentDate", New Date(2026, 11, 3))
        cSql.SetParameter("LastProcessDate", New Date(2026, 11, 4))
        cSql.SetParameter("LastProcessTime", New Date(2026, 11, 4, 9, 15, 0))
        cSql.ExecuteNonQueryCommand(errors)
        cSql.SetParameter("LastProcessDate", New Date(2026, 11, 5))
        cSql.SetParameter("LastProcessTime", New Date(2026, 11, 5, 18, 30, 0))
        cSql.ExecuteNonQueryCommand(errors)
        Assert.Equal(0, errors.Count)

        Dim dt As DataTable = New SmartSQLClientCommand("SELECT DocumentDate, LastProcessDate, LastProcessTime FROM dbo.AcMallProcessLog").ExecuteDataTable()
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(New Date(2026, 11, 3), CDate(dt.Rows(0)("DocumentDate")))
        Assert.Equal(New Date(2026, 11, 5), CDate(dt.Rows(0)("LastProcessDate")))
        Assert.Equal(New Date(2026, 11, 5, 18, 30, 0), CDate(dt.Rows(0)("LastProcessTime")))
    End Sub

    <Fact>
    Public Sub WrongPasswordFailsTestConnection()
        SmartSQLClient.ReInitInstance(FSql.Server.ConnectionString(SqlStandIn.POSDatabase).Replace(SqlStandIn.Password, "wrong"))
        Assert.False(SmartSQLClient.Instance.TestConnection())
    End Sub

    <Fact>
    Public Sub SharedScriptRerunsAndDashboardShowsOneRowADayUntilCleared()
        Dim strScript As String = Path.Combine(FSql.Folder, "Mall API", "Script", "Shared.sql")
        Assert.Equal("", FSql.RunScript(SqlStandIn.POSDatabase, strScript))
        Assert.Equal("", FSql.RunScript(SqlStandIn.POSDatabase, strScript))
        FSql.Execute(SqlStandIn.POSDatabase, "INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime) VALUES (@p0, @p1, @p2)",
                     New Date(2026, 11, 2), New Date(2026, 11, 3), New Date(2026, 11, 3, 8, 0, 0))
        FSql.Execute(SqlStandIn.POSDatabase, "INSERT INTO dbo.AcMallBrandOutletProcessLog(DocumentDate, LastProcessDate, LastProcessTime) VALUES (@p0, @p1, @p2)",
                     New Date(2026, 11, 1), New Date(2026, 11, 3), New Date(2026, 11, 3, 8, 0, 0))

        For Each strProc As String In {"pfMallDashboard", "pfMallBrandOutletDashboard"}
            Dim view As New SmartSQLClientCommand("exec dbo." & strProc & "View @StartDate#d, @EndDate#d ")
            view.SetParameter("StartDate", New Date(2026, 11, 1))
            view.SetParameter("EndDate", New Date(2026, 11, 3))
            Dim dt As DataTable = view.ExecuteDataTable()
            Dim strSubmitted As String = If(strProc = "pfMallDashboard", "NYN", "YNN")
            Assert.Equal(3, dt.Rows.Count)
            For i As Integer = 0 To 2
                Assert.Equal(New Date(2026, 11, 1 + i), CDate(dt.Rows(i)("DocumentDate")))
                Assert.Equal(strSubmitted(i).ToString, dt.Rows(i)("IsSubmitted").ToString)
            Next

            Call New SmartSQLClientCommand("exec dbo." & strProc & "Clear").ExecuteNonQueryCommand()
            dt = view.ExecuteDataTable()
            Assert.Equal(3, dt.Rows.Count)
            Assert.All(dt.Rows.Cast(Of DataRow), Sub(r) Assert.Equal("N", r("IsSubmitted").ToString))
        Next
        Assert.Equal(0, FSql.Query(SqlStandIn.POSDatabase, "SELECT * FROM dbo.AcMallBrandOutletProcessLog").Rows.Count)
    End Sub
End Class
