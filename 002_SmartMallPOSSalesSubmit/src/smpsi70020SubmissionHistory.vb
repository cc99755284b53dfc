' Shows submission history as two dashboards, each filled by a stored procedure over a chosen date
' range and bound to a grid, with the brand outlet one enabled only when the embedded DB setting
' equals "Y". On load it sets the date pickers, points SmartSQLClient at the POS connection
' string, runs the shared SQL script, and only then queries. The refresh buttons rerun the same
' queries. The clear buttons ask first, run a clear procedure, then reload their grid. The design
' button opens the designer with the layout file and the table from the last load.
Imports SmartSQL.SQLClient

Public Class smpsi70020SubmissionHistory
    ''' <summary>
    ''' Layout XML kept beside the executable; only the design button reads it.
    ''' </summary>
    Dim DashboardFileName As String = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\DashboardLayout.xml"
    ''' <summary>
    ''' Table from the latest doLoadData call, shared by the grid and the designer; it is replaced
    ''' on every reload.
    ''' </summary>
    Dim DashboadData As DataTable
    ''' <summary>
    ''' Brand outlet table; it stays Nothing until doLoadBrandOutletData first runs.
    ''' </summary>
    Dim BrandOutletDashboardData As DataTable

    Private Sub BackstageViewButtonItemClose_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.Ribbon.BackstageViewItemEventArgs) Handles BackstageViewButtonItemClose.ItemClick
        Me.Close()
    End Sub

    Private Sub smpsi70020SubmissionHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Both ranges start at day 1 of the current month and end today, so on day 17 the range
        ' covers days 1 to 17.
        dtStart.DateTime = New Date(Now.Date.Year, Now.Date.Month, 1)
        dtEnd.DateTime = Now.Date

        dtBrandOutletStart.DateTime = New Date(Now.Date.Year, Now.Date.Month, 1)
        dtBrandOutletEnd.DateTime = Now.Date


        ' String.Equals is case-sensitive, so only an exact "Y" shows these five controls; "y"
        ' hides them.
        BackstageViewButtonItemBrandOutlet.Visible = SmartClientEmbeddedDB.Instance.EnableBrandOutletSalesIntegration.Equals("Y")
        BackstageViewTabItemMyBrandOutletDashboard.Visible = SmartClientEmbeddedDB.Instance.EnableBrandOutletSalesIntegration.Equals("Y")
        BackstageViewButtonItemBrandOutletClear.Visible = SmartClientEmbeddedDB.Instance.EnableBrandOutletSalesIntegration.Equals("Y")
        BackstageViewItemSeparatorBrandOutletStart.Visible = SmartClientEmbeddedDB.Instance.EnableBrandOutletSalesIntegration.Equals("Y")
        BackstageViewItemSeparatorBrandOutletEnd.Visible = SmartClientEmbeddedDB.Instance.EnableBrandOutletSalesIntegration.Equals("Y")

        ' This runs before the script and the queries below, so the commands created after it use
        ' the POS connection string.
        SmartSQLClient.ReInitInstance(SmartClientEmbeddedDB.Instance.POSDatabaseConnectionString)

        CreateShareScript()
        doLoadData()
        ' The main dashboard is always loaded, while the brand outlet data is loaded only when the
        ' integration is on, and its tab is selected instead.
        If SmartClientEmbeddedDB.Instance.EnableBrandOutletSalesIntegration.Equals("Y") Then
            BackstageViewTabItemMyBrandOutletDashboard.Selected = True
            doLoadBrandOutletData()
        Else
            BackstageViewTabItemMyDashboard.Selected = True
        End If
    End Sub


    Private Sub BackstageViewButtonItemDesign_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.Ribbon.BackstageViewItemEventArgs) Handles BackstageViewButtonItemDesign.ItemClick
        Using f As New smpsi70011DashboardDesigner
            ' The first data source gets the in-memory table rather than a fresh query, so the
            ' designer shows whatever the last refresh returned.
            f.DashboardDesignerMain.Dashboard.LoadFromXml(DashboardFileName)
            f.DashboardDesignerMain.Dashboard.DataSources(0).Data = DashboadData
            f.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Does nothing when Shared.sql is absent; otherwise each GO-separated batch runs in order on
    ''' one command object.
    ''' </summary>
    Sub CreateShareScript()
        Dim ErrMsg As New SmartAccErrMsgList
        Try
            Dim Err As Boolean
            Dim c As New SmartSQLClientCommand(String.Empty)
            Dim fileName As String = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Mall API\Script\Shared.sql"

            If IO.File.Exists(fileName) Then
                ' Multiline lets ^ match at each line start and IgnoreCase accepts "go" too; Split
                ' drops only the matched "GO", so "A\nGO\nB" yields "A\n" and "\nB".
                Dim pattern As New Text.RegularExpressions.Regex("^GO", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Multiline)
                Dim splittedStatements = pattern.Split(IO.File.ReadAllText(fileName))
                Dim errList As New SmartAccErrMsgList
                For Each str As String In splittedStatements
                    c.SQL = str
                    Try
                        ' The first failing batch stops the rest, and its exception is caught
                        ' here and shown after the loop, not by the outer handler.
                        c.ExecuteNonQueryCommand(errList)
                    Catch ex As Exception
                        Err = True
                        Exit For
                    End Try
                Next
                ' Errors that the commands recorded in errList are shown together in one box after
                ' the loop.
                If errList.Count > 0 Then MessageBox.Show(errList.Text, "Failed to execute CreateShareScript", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If
        Catch ex As Exception
            ' Reaches here for failures outside the batch loop, such as reading the file.
            ErrMsg.Add(ex.ToString)
            MessageBox.Show(ErrMsg.Text, "Failed to execute CreateShareScript", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        doLoadData()
    End Sub

    Private Sub doLoadData()
        ' Has no handler of its own, so a query failure goes to the caller: the Load handler, the
        ' refresh button, or the clear handler's Try.
        Dim cmd As New SmartSQLClientCommand("exec dbo.pfMallDashboardView @StartDate#d, @EndDate#d ")
        cmd.SetParameter("StartDate", dtStart.DateTime)
        cmd.SetParameter("EndDate", dtEnd.DateTime)
        DashboadData = cmd.ExecuteDataTable
        grdMaster.DataSource = DashboadData
    End Sub

    Private Sub BackstageViewButtonItemClear_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.Ribbon.BackstageViewItemEventArgs) Handles BackstageViewButtonItemClear.ItemClick
        ' Button2 makes No the default, so pressing Enter cancels the clear.
        If MessageBox.Show("Are you sure you want to clear your submission history?" & vbCrLf & vbCrLf & _
                           "You will lost all submission history by doing so.", "Clear Submission History", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

            Try
                Dim cmd As New SmartSQLClientCommand("exec dbo.pfMallDashboardClear")
                cmd.ExecuteNonQueryCommand()
                MessageBox.Show("Your submission history had been cleared.", "Clear Submission History", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The reload is inside the Try, so a failed reload is reported as a clear error
                ' even though the clear already ran.
                doLoadData()
            Catch ex As Exception
                MessageBox.Show("Error on clear submission process." & vbCrLf & ex.ToString, "Error on Clear History", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub

    Private Sub btnBrandOutletRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrandOutletRefresh.Click
        doLoadBrandOutletData()
    End Sub

    ''' <summary>
    ''' Mirrors doLoadData with the brand outlet pickers and grid; the refresh button can call it
    ''' even when Load skipped it.
    ''' </summary>
    Private Sub doLoadBrandOutletData()
        Dim cmd As New SmartSQLClientCommand("exec dbo.pfMallBrandOutletDashboardView @StartDate#d, @EndDate#d ")
        cmd.SetParameter("StartDate", dtBrandOutletStart.DateTime)
        cmd.SetParameter("EndDate", dtBrandOutletEnd.DateTime)
        BrandOutletDashboardData = cmd.ExecuteDataTable
        grdBrandOutletMaster.DataSource = BrandOutletDashboardData
    End Sub

    Private Sub BackstageViewButtonItemBrandOutletClear_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.Ribbon.BackstageViewItemEventArgs) Handles BackstageViewButtonItemBrandOutletClear.ItemClick
        ' No is the default here too, as in the main clear.
        If MessageBox.Show("Are you sure you want to clear your Brand Outlet submission history?" & vbCrLf & vbCrLf & _
                           "You will lost all Brand Outlet submission history by doing so.", "Clear Brand Outlet Submission History", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

            Try
                Dim cmd As New SmartSQLClientCommand("exec dbo.pfMallBrandOutletDashboardClear")
                cmd.ExecuteNonQueryCommand()
                MessageBox.Show("Your Brand Outlet submission history had been cleared.", "Clear Brand Outlet Submission History", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' As with the main clear, a failed reload shows the clear error message.
                doLoadBrandOutletData()
            Catch ex As Exception
                MessageBox.Show("Error on clear Brand Outlet submission process." & vbCrLf & ex.ToString, "Error on Clear History", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub
End Class
