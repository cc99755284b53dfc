''' <summary>
''' Shows submitted sales totals for a chosen date range on a dashboard, and lets the user edit the
''' layout or clear the submission history. On load it points the SQL client at the POS database,
''' runs the shared SQL script, loads the layout from DashboardFileName, then fills the dashboard's
''' first data source. DashboadData holds the last table loaded, and the designer reuses it. Refresh
''' and a successful clear both reload it through doLoadData.
''' </summary>
Public Class smpsi70010SubmissionDashboard
    ''' <summary>
    ''' The layout XML sits under the executable's folder and is used by both the viewer and the
    ''' designer.
    ''' </summary>
    Dim DashboardFileName As String = System.IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath) + "\Mall API\Script\DashboardLayout.xml"
    Private Sub BackstageViewButtonItemClose_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.Ribbon.BackstageViewItemEventArgs) Handles BackstageViewButtonItemClose.ItemClick
        Me.Close()
    End Sub
    Private Sub smpsi70010SubmissionDashboard_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The default range runs from the first of the current month to today, so on the 15th it
        ' covers days 1 to 15.
        dtStart.DateTime = New Date(Now.Date.Year, Now.Date.Month, 1)
        dtEnd.DateTime = Now.Date
        ' The connection must be set before the shared script runs and before doLoadData queries
        ' the database.
        SmartSQLClient.ReInitInstance(SmartClientEmbeddedDB.Instance.POSDatabaseConnectionString)
        CreateShareScript()
        DashboardViewerMain.LoadDashboard(DashboardFileName)
        doLoadData()
    End Sub
    Private Sub BackstageViewButtonItemDesign_ItemClick(sender As System.Object, e As DevExpress.XtraBars.Ribbon.BackstageViewItemEventArgs) Handles BackstageViewButtonItemDesign.ItemClick
        Using f As New smpsi70011DashboardDesigner
            f.DashboardDesignerMain.Dashboard.LoadFromXml(DashboardFileName)
            ' The layout must define at least one data source, because index 0 is assumed here.
            f.DashboardDesignerMain.Dashboard.DataSources(0).Data = DashboadData
            f.ShowDialog()
        End Using
    End Sub
    Public Sub CreateShareScript()
        Dim ErrMsgList As New SmartAccErrMsgList
        Try

            ' One command object is reused, and only its SQL text changes for each batch.
            Dim sclm As New SmartSQLClientCommand("")

            Dim ScriptFile As String = System.IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath) & "\Mall API\Script\Shared.sql"
            Dim x As Boolean
            ' If the script file is missing, nothing runs and no message is shown.
            If System.IO.File.Exists(ScriptFile) Then
                ' GO statements need to be executed individually
                Dim GOs As New System.Text.RegularExpressions.Regex("^GO", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Multiline)

                ' The split statement removes the 'GO' tag on which we are splitting, so execution order is maintained.
                Dim Statements As String() = GOs.Split(System.IO.File.ReadAllText(ScriptFile))

                ' Execute individual statements
                Dim ErrMsgList2 As New SmartAccErrMsgList


                ' A statement that throws ends the loop, so the statements after it are not run.
                ' The failures recorded are shown once the loop ends.
                For Each Statement As String In Statements
                    ' A script such as "CREATE A ... newline GO newline CREATE B" splits into two
                    ' batches, run in order.
                    sclm.SQL = Statement
                    Try
                        sclm.ExecuteNonQueryCommand(ErrMsgList2)
                    Catch ex As Exception
                        x = True
                        Exit For
                    End Try

                Next
                If ErrMsgList2.Count > 0 Then MessageBox.Show(ErrMsgList2.Text, "Failed to execute " + "CreateShareScript", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

        Catch ex As Exception
            ' This outer handler catches failures outside the statement loop, such as reading the
            ' script file.
            ErrMsgList.Add(ex.ToString)
            MessageBox.Show(ErrMsgList.Text, "Failed to execute " + "CreateShareScript", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub
    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        doLoadData()
    End Sub
    Dim DashboadData As DataTable
    Private Sub doLoadData()
        Dim sClm As New SmartSQLClientCommand("exec dbo.pfMallDashboardView @StartDate#d, @EndDate#d ")
        sClm.SetParameter("StartDate", dtStart.DateTime)
        sClm.SetParameter("EndDate", dtEnd.DateTime)
        ' Each call replaces the table, and assigning it to data source 0 redraws the viewer with
        ' the new range.
        DashboadData = sClm.ExecuteDataTable()
        DashboardViewerMain.Dashboard.DataSources(0).Data = DashboadData
    End Sub

    Private Sub BackstageViewButtonItemClear_ItemClick(sender As System.Object, e As DevExpress.XtraBars.Ribbon.BackstageViewItemEventArgs) Handles BackstageViewButtonItemClear.ItemClick
        ' No is the default button, so pressing Enter does not clear the history.
        If MessageBox.Show("Are you sure you want to clear your submission history?" + vbCrLf + vbCrLf + "You will lost all submission history by doing so.", "Clear Submission History", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Try

                Dim sclm As New SmartSQLClientCommand("exec dbo.pfMallDashboardClear")
                sclm.ExecuteNonQueryCommand()
                MessageBox.Show("Your submission history had been cleared.", "Clear Submission History", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The dashboard is reloaded only when the clear succeeds. On failure it keeps
                ' showing the old data.
                doLoadData()
            Catch ex As Exception
                MessageBox.Show("Error on clear submission process." & vbCrLf & ex.ToString, "Error on Clear History", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub
End Class
