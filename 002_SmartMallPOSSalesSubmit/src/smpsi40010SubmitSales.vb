' Submits POS sales to the configured mall integration and, when enabled, to a brand outlet, over
' a date range the user picks or an external auto-submit input supplies. Load sets default ranges
' and picks the opening tab, and Shown may fill in the range and click Submit itself. Each Submit
' handler checks the license and the dates, rebuilds the shared POS SQL client, sizes its progress
' bar, picks a SubmitSalesBased subclass by the configured name and hands it to an exec function.
' The exec function runs CreateShareScript and CreateProcedure, then any mall-specific pre-checks,
' then StartProcess once per day for a mall or once per week for a brand outlet. Errors collect in
' a SmartAccErrMsgList that is kept in a field so the View Log buttons can show it after the run.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Text

''' <summary>
''' Sales are read and sent only through the SubmitSalesBased objects this form creates. The form
''' orders their calls and reports progress and outcome through labels, progress bars and log
''' dialogs.
''' </summary>
Public Class smpsi40010SubmitSales
    ''' <summary>
    ''' Error list from the latest mall submission. btnSubmit_Click replaces it with the list
    ''' execSubmitSales returns, and btnViewLog_Click displays its Text.
    ''' </summary>
    Private FProcessLog As New SmartAccErrMsgList
    ''' <summary>
    ''' Error list from the latest brand outlet submission. btnBrandOutletSubmit_Click replaces it,
    ''' and btnBrandOutletViewLog_Click displays it.
    ''' </summary>
    Private FBrandOutletProcessLog As New SmartAccErrMsgList

    ''' <summary>
    ''' The four header labels are filled only here, at construction, so a settings change made
    ''' while the form is open does not appear in them until a new form is created.
    ''' </summary>
    Sub New()
        InitializeComponent()

        ' Doubling each ampersand makes a WinForms-style label show a literal "&" instead of
        ' treating it as an access-key marker. Only the POS product name gets this treatment; the
        ' mall and brand outlet names are shown as stored.
        lblPOSProduct.Text = SmartClientEmbeddedDB.Instance.POSProduct.Replace("&", "&&")
        lblMallExportTo.Text = SmartClientEmbeddedDB.Instance.MallNameToIntegrate
        lblBrandOutletPOSProduct.Text = SmartClientEmbeddedDB.Instance.POSProduct.Replace("&", "&&")
        lblBrandOutletExportTo.Text = SmartClientEmbeddedDB.Instance.BrandOutletNameToIntegrate

    End Sub


    ''' <summary>
    ''' Sets the default date ranges and the opening tab. Shown runs after Load, so an auto-submit
    ''' date applied there overrides the mall dates set here.
    ''' </summary>
    Private Sub smpsi40010SubmitSales_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' Any value other than "Today", including an empty setting, falls through to yesterday.
        If SmartClientEmbeddedDB.Instance.DefaultSubmissionDay = "Today" Then
            ' Adding 0 days leaves Now.Date unchanged. Start and end are the same day, so the
            ' default run covers exactly one day.
            dtStart.DateTime = DateAdd(DateInterval.Day, 0, Now.Date)
            dtEnd.DateTime = DateAdd(DateInterval.Day, 0, Now.Date)
        Else
            dtStart.DateTime = DateAdd(DateInterval.Day, -1, Now.Date)
            dtEnd.DateTime = DateAdd(DateInterval.Day, -1, Now.Date)
        End If

        ' The brand outlet tab opens first when that integration is on; otherwise the mall submit
        ' tab does.
        If SmartClientEmbeddedDB.Instance.EnableBrandOutletSalesIntegration.Equals("Y") Then
            BackstageViewTabItemBrandOutletSubmit.Selected = True
        Else
            BackstageViewTabItemSubmit.Selected = True
        End If
        ' The tab and its separator are hidden unless the flag is exactly "Y", so the brand outlet
        ' Submit button can be reached only when that integration is enabled.
        BackstageViewTabItemBrandOutletSubmit.Visible = SmartClientEmbeddedDB.Instance.EnableBrandOutletSalesIntegration.Equals("Y")
        BackstageViewItemSeparator2.Visible = SmartClientEmbeddedDB.Instance.EnableBrandOutletSalesIntegration.Equals("Y")

        'Brand OutLet
        If SmartClientEmbeddedDB.Instance.BrandOutletNameToIntegrate = SmartUserSystemSetting.GetSystemBrandOutletName(SmartUserSystemSetting.SystemBrandOutletName.Valmebex) Then

            ' Finds the last complete Sunday-to-Saturday week. For example, on a Wednesday, today
            ' minus 7 is last Wednesday, and stepping back 3 days gives the Sunday 10 days ago,
            ' with the end 6 days later on the Saturday 4 days ago. On a Sunday, today minus 7 is
            ' already a Sunday, so the end is yesterday.
            Dim FDay As Date = DateAdd(DateInterval.Day, -7, Now.Date)
            Do While FDay.DayOfWeek <> DayOfWeek.Sunday
                FDay = DateAdd(DateInterval.Day, -1, FDay)
            Loop
            dtBrandOutletStart.DateTime = FDay
            dtBrandOutletEnd.DateTime = DateAdd(DateInterval.Day, 6, FDay)

        Else
            ' Non-Valmebex brand outlets use the same today-or-yesterday rule as the mall tab.
            If SmartClientEmbeddedDB.Instance.DefaultSubmissionDay = "Today" Then
                dtBrandOutletStart.DateTime = DateAdd(DateInterval.Day, 0, Now.Date)
                dtBrandOutletEnd.DateTime = DateAdd(DateInterval.Day, 0, Now.Date)
            Else
                dtBrandOutletStart.DateTime = DateAdd(DateInterval.Day, -1, Now.Date)
                dtBrandOutletEnd.DateTime = DateAdd(DateInterval.Day, -1, Now.Date)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the order of the dates is checked. Equal dates pass, and unlike the brand outlet check,
    ''' a future end date is accepted here.
    ''' </summary>
    Private Function ValidateInputCriteria() As Boolean
        ValidateInputCriteria = False

        If dtEnd.DateTime < dtStart.DateTime Then
            ValidateInputCriteria = False
            MessageBox.Show("Start Date cannot later than End Date.", "Wrong Date Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ValidateInputCriteria = True
        End If

    End Function

    ''' <summary>
    ''' Runs one mall submission: license check, date check, confirmation, resetting the status,
    ''' picking the mall's submission object, then running it and showing the outcome. Shown also
    ''' triggers this through PerformClick in auto-submit mode.
    ''' </summary>
    Private Sub btnSubmit_Click(sender As System.Object, e As System.EventArgs) Handles btnSubmit.Click

        ' The license check comes before everything else, so an unactivated copy never changes the
        ' labels or creates a submission object.
        If Not SmartLicenseInfo.Instance.ProductIsActivate Then
            MessageBox.Show("Please activate the software license to use the function.", "Evaluation Copy", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If Not ValidateInputCriteria() Then Exit Sub

        Dim FDefForeColor As Color
        ' In auto-submit mode the confirmation is skipped so the run can finish without anyone at
        ' the keyboard.
        If Not SmartClientEmbeddedDB.Instance.ExternalProgramInputIsAutoSubmitSales Then
            If MessageBox.Show("Are you sure you want to submit sales now?", "Submit Sales", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        ' An unassigned Color is Color.Empty, so this swaps out the green or red left by the
        ' previous run.
        lblProgress.Appearance.ForeColor = FDefForeColor
        ' execSubmitSales returns a new list, and the field is then pointed at that list.
        FProcessLog.Clear()

        ' The shared SmartSQLClient is rebuilt from the current POS connection string before any
        ' submission object is created or run.
        SmartSQLClient.ReInitInstance(SmartClientEmbeddedDB.Instance.POSDatabaseConnectionString)
        ' Each submission also recalculates Maximum below as the number of days in the range,
        ' both dates included, for example 1 for a single day and 3 for three days. The FirstDayOfWeek argument has no
        ' effect when the interval is DateInterval.Day.
        pbarMaster.Position = 0
        pbarMaster.Properties.Maximum = DateDiff(DateInterval.Day, dtStart.DateTime, dtEnd.DateTime, Microsoft.VisualBasic.FirstDayOfWeek.Sunday) + 1

        ' proc stays Nothing for any mall name without a matching case. execSubmitSales then
        ' aborts, and the label shows "Process abort."
        Dim proc As SubmitSalesBased = Nothing

        ' Each case compares the configured name with the string GetSystemMallName returns for
        ' that enum value, and the first match wins.
        Select Case SmartClientEmbeddedDB.Instance.MallNameToIntegrate
            Case SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.TheMines)
                proc = New SubmitSalesTheMines
            Case SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.SungeiWangPlaza)
                proc = New SubmitSalesSungeiWangPlaza
            Case SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.QueensBayMall)
                proc = New SubmitSalesQueensBayMall
            Case SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.GurneyPlaza)
                proc = New SubmitSalesGurneyPlaza
            Case SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.ParadigmMall)
                proc = New SubmitSalesParadigmMall
            Case SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.PellaNo)
                ' For PellaNo, MethodOption "1" uses the database path and "2" uses the RESTful
                ' class. Any other value leaves proc as Nothing, which aborts the run.
                Select Case SmartClientEmbeddedDB.Instance.MyMallPellaNo.MethodOption
                    Case "1" '"DB"
                        ' Only the database path re-initialises SmartMallSQLClient.
                        ' execSubmitSales tests that connection for SubmitSalesPellaNo before
                        ' processing any day.
                        SmartMallSQLClient.ReInitInstance(SmartClientEmbeddedDB.Instance.MyMallPellaNo.POSDatabaseConnectionString)
                        proc = New SubmitSalesPellaNo
                    Case "2" '"RESTful"
                        proc = New SubmitSalesPellaNoM2RESTful
                    Case Else
                        proc = Nothing
                End Select
            Case SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.EmpireShoppingGallery)
                ' SmartMallSQLClient is re-initialised here because execSubmitSales tests its
                ' connection for this mall and for PellaNo before processing any day.
                SmartMallSQLClient.ReInitInstance(SmartClientEmbeddedDB.Instance.MyMallEmpireShoppingGallery.POSDatabaseConnectionString)
                proc = New SubmitSalesEmpireShoppingGallery
            Case SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.KLIA2)
                proc = New SubmitSalesKLIA
            Case SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.JohorPremiumOutlets)
                proc = New SubmitSalesJohorPremiumOutlets
            Case SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.NEX)
                proc = New SubmitSalesNEX
            Case SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.NUSentral)
                proc = New SubmitSalesNUSentral
            Case SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.WestCoastPlaza)
                proc = New SubmitSalesWestCoastPlaza
            Case SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.BangsarVillage)
                proc = New SubmitSalesBangsarVillage
            Case SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.AtriaShoppingGallery)
                proc = New SubmitSalesAtriaShoppingGallery
            Case SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.EastCoastMall)
                proc = New SubmitSalesEastCoastMall
            Case SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.QuillCityMall)
                proc = New SubmitSalesQuillCityMall
            Case SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.theStarling)
                proc = New SubmitSalestheStarling
            Case SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.RENNOTIXCityMall)
                proc = New SubmitSalesRENNOTIXCityMall
            Case SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.BedokMall)
                proc = New SubmitSalesBedokMall
            Case SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.DesignVillage)
                proc = New SubmitSalesDesignVillage
            Case Else
                proc = Nothing
        End Select

        ' Passed ByRef. execSubmitSales sets it to False when proc is Nothing, when the license
        ' check fails, when the user declines to continue with disconnected terminals, or when the
        ' mall database test fails.
        Dim FIsProcess As Boolean = True
        FProcessLog = execSubmitSales(proc, FIsProcess)
        ' Three outcomes: no errors gives a green "completed", errors give a red label and show
        ' View Log, and an abort gives a red label and hides View Log because nothing was
        ' processed.
        If FIsProcess Then
            If FProcessLog.Count = 0 Then
                lblProgress.Text = "Process completed."
                lblProgress.Appearance.ForeColor = Color.Green
                btnViewLog.Visible = False
                'Auto Submit Sales Application - Exit after successful submission
                If SmartClientEmbeddedDB.Instance.ExternalProgramInputIsAutoSubmitSales Then
                    MessageBox.Show("Sales successfully submitted to mall. Press OK to exit the application.", "Auto Sales Submission to Mall", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Application.Exit()
                End If
            Else
                lblProgress.Text = "Process completed with errors."
                lblProgress.Appearance.ForeColor = Color.Red
                btnViewLog.Visible = True
            End If
        Else
            lblProgress.Text = "Process abort."
            lblProgress.Appearance.ForeColor = Color.Red
            btnViewLog.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Returns the errors collected by proc.StartProcess and reports through bIsProcess whether the
    ''' day loop ran. The caller must pass bIsProcess as True, because this function only ever sets
    ''' it to False.
    ''' </summary>
    Private Function execSubmitSales(ByVal proc As SubmitSalesBased, ByRef bIsProcess As Boolean) As SmartAccErrMsgList
        Dim FErrMsgList As New SmartAccErrMsgList
        If proc Is Nothing Then
            bIsProcess = False
            Return FErrMsgList
        End If
        ' These two calls run before the license and connection checks below, so they still happen
        ' when those checks later abort the run.
        proc.CreateShareScript()
        proc.CreateProcedure()

        ' The KLIA, NEX, NUSentral, theStarling, RENNOTIXCityMall, BedokMall and DesignVillage branches
        ' follow the same steps and differ only in the mall settings object they read. KLIA also
        ' skips CreateProcedureForPOSTerminal when the POS product is "Smart POS". A change to one
        ' branch has to be repeated in the others.
        If TypeOf proc Is SubmitSalesKLIA Then
            ' The cast gives access to CreateProcedureForPOSTerminal, which the loop below calls
            ' once for each reachable terminal.
            Dim FSubmitSales As SubmitSalesKLIA = CType(proc, SubmitSalesKLIA)
            Dim FIsOpenedPOSTerminalDB As Boolean
            ' Registered terminals plus one must not exceed the licensed user count. For example,
            ' with 3 licensed users, 2 terminals give 3 > 3, which is False, so the run continues.
            ' With 3 terminals the test is 4 > 3, and the run is refused.
            If SmartClientEmbeddedDB.Instance.MyMallKLIA.MallPosReg.Rows.Count + 1 > SmartLicenseInfo.Instance.ProductLicenseUserCount Then
                MessageBox.Show("Not Allowed to submit sales ! " + System.Environment.NewLine + "Number of Registered POS Terminal exceeded maximum number of licensed users !", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                bIsProcess = False
                ' This flag is set to True only when the license check fails. Its purpose here is
                ' to skip the terminal scan so that no further prompts follow the refusal.
                FIsOpenedPOSTerminalDB = True
            End If
            If Not FIsOpenedPOSTerminalDB Then
                With SmartClientEmbeddedDB.Instance.MyMallKLIA
                    Dim FNotOPenCnt As Integer = 0
                    Dim FNotOpenMsg As New StringBuilder
                    FNotOpenMsg.AppendLine("Disconnected POS Terminal")
                    FNotOpenMsg.AppendLine("================")

                    ' Checks each registered terminal's connection. Unreachable ones are listed in
                    ' the message, and reachable ones get CreateProcedureForPOSTerminal.
                    For Each dr As DataRow In .MallPosReg.Rows
                        If Not SmartLib.GetPOSTerminalConnectionStatus(dr("POSDatabaseConnectionString")) Then
                            With FNotOpenMsg
                                .AppendLine("POS Terminal: " + dr("POSDescription"))
                                .AppendLine("Database Instance: " + dr("POSDatabaseInstance"))
                                .AppendLine("Database Name: " + dr("POSDatabaseName"))
                                .AppendLine("")
                            End With
                            FNotOPenCnt += 1
                        Else
                            ' The comparison is against the exact text "Smart POS", so any other
                            ' spelling of the product name still gets the per-terminal procedure.
                            If SmartClientEmbeddedDB.Instance.POSProduct <> "Smart POS" Then
                                FSubmitSales.CreateProcedureForPOSTerminal()
                            End If
                        End If
                    Next

                    ' If no terminal is disconnected, neither the dialog nor the question is
                    ' shown, and bIsProcess keeps whatever value the license check left.
                    If FNotOPenCnt > 0 Then
                        FNotOpenMsg.AppendLine("Submit Sales Cannot Proceed Due to One or more POS Terminal is Disconnected!")
                        FNotOpenMsg.AppendLine("Please make sure your registered POS Terminal is Turned On!")
                        Using nFrm As New smpsi00030ProcessLog
                            nFrm.txtProcessLog.Text = FNotOpenMsg.ToString
                            nFrm.ShowDialog() 'Modal Show
                        End Using
                        ' Button2 makes No the default, so pressing Enter aborts the run rather
                        ' than continuing with only some terminals.
                        If MessageBox.Show("Proceed to submit sales for connected POS terminal?", "Submit Sales Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
                            bIsProcess = False
                        End If
                    End If
                End With
            End If
        ElseIf TypeOf proc Is SubmitSalesNEX Then
            Dim FSubmitSales As SubmitSalesNEX = CType(proc, SubmitSalesNEX)
            Dim FIsOpenedPOSTerminalDB As Boolean
            If SmartClientEmbeddedDB.Instance.MyMallNEX.MallPosReg.Rows.Count + 1 > SmartLicenseInfo.Instance.ProductLicenseUserCount Then
                MessageBox.Show("Not Allowed to submit sales ! " + System.Environment.NewLine + "Number of Registered POS Terminal exceeded maximum number of licensed users !", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                bIsProcess = False
                FIsOpenedPOSTerminalDB = True
            End If
            If Not FIsOpenedPOSTerminalDB Then
                With SmartClientEmbeddedDB.Instance.MyMallNEX
                    Dim FNotOPenCnt As Integer = 0
                    Dim FNotOpenMsg As New StringBuilder
                    FNotOpenMsg.AppendLine("Disconnected POS Terminal")
                    FNotOpenMsg.AppendLine("================")

                    For Each dr As DataRow In .MallPosReg.Rows
                        If Not SmartLib.GetPOSTerminalConnectionStatus(dr("POSDatabaseConnectionString")) Then
                            With FNotOpenMsg
                                .AppendLine("POS Terminal: " + dr("POSDescription"))
                                .AppendLine("Database Instance: " + dr("POSDatabaseInstance"))
                                .AppendLine("Database Name: " + dr("POSDatabaseName"))
                                .AppendLine("")
                            End With
                            FNotOPenCnt += 1
                        Else
                            FSubmitSales.CreateProcedureForPOSTerminal()
                        End If
                    Next

                    If FNotOPenCnt > 0 Then
                        FNotOpenMsg.AppendLine("Submit Sales Cannot Proceed Due to One or more POS Terminal is Disconnected!")
                        FNotOpenMsg.AppendLine("Please make sure your registered POS Terminal is Turned On!")
                        Using nFrm As New smpsi00030ProcessLog
                            nFrm.txtProcessLog.Text = FNotOpenMsg.ToString
                            nFrm.ShowDialog() 'Modal Show
                        End Using
                        If MessageBox.Show("Proceed to submit sales for connected POS terminal?", "Submit Sales Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
                            bIsProcess = False
                        End If
                    End If
                End With
            End If
        ElseIf TypeOf proc Is SubmitSalesNUSentral Then
            Dim FSubmitSales As SubmitSalesNUSentral = CType(proc, SubmitSalesNUSentral)
            Dim FIsOpenedPOSTerminalDB As Boolean
            If SmartClientEmbeddedDB.Instance.MyMallNUSentral.MallPosReg.Rows.Count + 1 > SmartLicenseInfo.Instance.ProductLicenseUserCount Then
                MessageBox.Show("Not Allowed to submit sales ! " + System.Environment.NewLine + "Number of Registered POS Terminal exceeded maximum number of licensed users !", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                bIsProcess = False
                FIsOpenedPOSTerminalDB = True
            End If
            If Not FIsOpenedPOSTerminalDB Then
                With SmartClientEmbeddedDB.Instance.MyMallNUSentral
                    Dim FNotOPenCnt As Integer = 0
                    Dim FNotOpenMsg As New StringBuilder
                    FNotOpenMsg.AppendLine("Disconnected POS Terminal")
                    FNotOpenMsg.AppendLine("================")

                    For Each dr As DataRow In .MallPosReg.Rows
                        If Not SmartLib.GetPOSTerminalConnectionStatus(dr("POSDatabaseConnectionString")) Then
                            With FNotOpenMsg
                                .AppendLine("POS Terminal: " + dr("POSDescription"))
                                .AppendLine("Database Instance: " + dr("POSDatabaseInstance"))
                                .AppendLine("Database Name: " + dr("POSDatabaseName"))
                                .AppendLine("")
                            End With
                            FNotOPenCnt += 1
                        Else
                            FSubmitSales.CreateProcedureForPOSTerminal()
                        End If
                    Next

                    If FNotOPenCnt > 0 Then
                        FNotOpenMsg.AppendLine("Submit Sales Cannot Proceed Due to One or more POS Terminal is Disconnected!")
                        FNotOpenMsg.AppendLine("Please make sure your registered POS Terminal is Turned On!")
                        Using nFrm As New smpsi00030ProcessLog
                            nFrm.txtProcessLog.Text = FNotOpenMsg.ToString
                            nFrm.ShowDialog() 'Modal Show
                        End Using
                        If MessageBox.Show("Proceed to submit sales for connected POS terminal?", "Submit Sales Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
                            bIsProcess = False
                        End If
                    End If
                End With
            End If
        ElseIf TypeOf proc Is SubmitSalestheStarling Then
            Dim FSubmitSales As SubmitSalestheStarling = CType(proc, SubmitSalestheStarling)
            Dim FIsOpenedPOSTerminalDB As Boolean
            If SmartClientEmbeddedDB.Instance.MyMalltheStarling.MallPosReg.Rows.Count + 1 > SmartLicenseInfo.Instance.ProductLicenseUserCount Then
                ' Same steps as the KLIA branch, except that this refusal message uses the caption
                ' "Submit Sales" where the other branches use "Save Mall Information".
                MessageBox.Show("Not Allowed to submit sales ! " + System.Environment.NewLine + "Number of Registered POS Terminal exceeded maximum number of licensed users !", "Submit Sales", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                bIsProcess = False
                FIsOpenedPOSTerminalDB = True
            End If
            If Not FIsOpenedPOSTerminalDB Then
                With SmartClientEmbeddedDB.Instance.MyMalltheStarling
                    Dim FNotOPenCnt As Integer = 0
                    Dim FNotOpenMsg As New StringBuilder
                    FNotOpenMsg.AppendLine("Disconnected POS Terminal")
                    FNotOpenMsg.AppendLine("================")

                    For Each dr As DataRow In .MallPosReg.Rows
                        If Not SmartLib.GetPOSTerminalConnectionStatus(dr("POSDatabaseConnectionString")) Then
                            With FNotOpenMsg
                                .AppendLine("POS Terminal: " + dr("POSDescription"))
                                .AppendLine("Database Instance: " + dr("POSDatabaseInstance"))
                                .AppendLine("Database Name: " + dr("POSDatabaseName"))
                                .AppendLine("")
                            End With
                            FNotOPenCnt += 1
                        Else
                            FSubmitSales.CreateProcedureForPOSTerminal()
                        End If
                    Next

                    If FNotOPenCnt > 0 Then
                        FNotOpenMsg.AppendLine("Submit Sales Cannot Proceed Due to One or more POS Terminal is Disconnected!")
                        FNotOpenMsg.AppendLine("Please make sure your registered POS Terminal is Turned On!")
                        Using nFrm As New smpsi00030ProcessLog
                            nFrm.txtProcessLog.Text = FNotOpenMsg.ToString
                            nFrm.ShowDialog() 'Modal Show
                        End Using
                        If MessageBox.Show("Proceed to submit sales for connected POS terminal?", "Submit Sales Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
                            bIsProcess = False
                        End If
                    End If
                End With
            End If
        ElseIf TypeOf proc Is SubmitSalesRENNOTIXCityMall Then
            Dim FSubmitSales As SubmitSalesRENNOTIXCityMall = CType(proc, SubmitSalesRENNOTIXCityMall)
            Dim FIsOpenedPOSTerminalDB As Boolean
            If SmartClientEmbeddedDB.Instance.MyMallRENNOTIXCityMall.MallPosReg.Rows.Count + 1 > SmartLicenseInfo.Instance.ProductLicenseUserCount Then
                MessageBox.Show("Not Allowed to submit sales ! " + System.Environment.NewLine + "Number of Registered POS Terminal exceeded maximum number of licensed users !", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                bIsProcess = False
                FIsOpenedPOSTerminalDB = True
            End If
            If Not FIsOpenedPOSTerminalDB Then
                With SmartClientEmbeddedDB.Instance.MyMallRENNOTIXCityMall
                    Dim FNotOPenCnt As Integer = 0
                    Dim FNotOpenMsg As New StringBuilder
                    FNotOpenMsg.AppendLine("Disconnected POS Terminal")
                    FNotOpenMsg.AppendLine("================")

                    For Each dr As DataRow In .MallPosReg.Rows
                        If Not SmartLib.GetPOSTerminalConnectionStatus(dr("POSDatabaseConnectionString")) Then
                            With FNotOpenMsg
                                .AppendLine("POS Terminal: " + dr("POSDescription"))
                                .AppendLine("Database Instance: " + dr("POSDatabaseInstance"))
                                .AppendLine("Database Name: " + dr("POSDatabaseName"))
                                .AppendLine("")
                            End With
                            FNotOPenCnt += 1
                        Else
                            FSubmitSales.CreateProcedureForPOSTerminal()
                        End If
                    Next

                    If FNotOPenCnt > 0 Then
                        FNotOpenMsg.AppendLine("Submit Sales Cannot Proceed Due to One or more POS Terminal is Disconnected!")
                        FNotOpenMsg.AppendLine("Please make sure your registered POS Terminal is Turned On!")
                        Using nFrm As New smpsi00030ProcessLog
                            nFrm.txtProcessLog.Text = FNotOpenMsg.ToString
                            nFrm.ShowDialog() 'Modal Show
                        End Using
                        If MessageBox.Show("Proceed to submit sales for connected POS terminal?", "Submit Sales Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
                            bIsProcess = False
                        End If
                    End If
                End With
            End If
        ElseIf TypeOf proc Is SubmitSalesBedokMall Then
            Dim FSubmitSales As SubmitSalesBedokMall = CType(proc, SubmitSalesBedokMall)
            Dim FIsOpenedPOSTerminalDB As Boolean
            If SmartClientEmbeddedDB.Instance.MyMallBedokMall.MallPosReg.Rows.Count + 1 > SmartLicenseInfo.Instance.ProductLicenseUserCount Then
                MessageBox.Show("Not Allowed to submit sales ! " + System.Environment.NewLine + "Number of Registered POS Terminal exceeded maximum number of licensed users !", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                bIsProcess = False
                FIsOpenedPOSTerminalDB = True
            End If
            If Not FIsOpenedPOSTerminalDB Then
                With SmartClientEmbeddedDB.Instance.MyMallBedokMall
                    Dim FNotOPenCnt As Integer = 0
                    Dim FNotOpenMsg As New StringBuilder
                    FNotOpenMsg.AppendLine("Disconnected POS Terminal")
                    FNotOpenMsg.AppendLine("================")

                    For Each dr As DataRow In .MallPosReg.Rows
                        If Not SmartLib.GetPOSTerminalConnectionStatus(dr("POSDatabaseConnectionString")) Then
                            With FNotOpenMsg
                                .AppendLine("POS Terminal: " + dr("POSDescription"))
                                .AppendLine("Database Instance: " + dr("POSDatabaseInstance"))
                                .AppendLine("Database Name: " + dr("POSDatabaseName"))
                                .AppendLine("")
                            End With
                            FNotOPenCnt += 1
                        Else
                            FSubmitSales.CreateProcedureForPOSTerminal()
                        End If
                    Next

                    If FNotOPenCnt > 0 Then
                        FNotOpenMsg.AppendLine("Submit Sales Cannot Proceed Due to One or more POS Terminal is Disconnected!")
                        FNotOpenMsg.AppendLine("Please make sure your registered POS Terminal is Turned On!")
                        Using nFrm As New smpsi00030ProcessLog
                            nFrm.txtProcessLog.Text = FNotOpenMsg.ToString
                            nFrm.ShowDialog() 'Modal Show
                        End Using
                        If MessageBox.Show("Proceed to submit sales for connected POS terminal?", "Submit Sales Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
                            bIsProcess = False
                        End If
                    End If
                End With
            End If
        ElseIf TypeOf proc Is SubmitSalesDesignVillage Then
            Dim FSubmitSales As SubmitSalesDesignVillage = CType(proc, SubmitSalesDesignVillage)
            Dim FIsOpenedPOSTerminalDB As Boolean
            If SmartClientEmbeddedDB.Instance.MyMallDesignVillage.MallPosReg.Rows.Count + 1 > SmartLicenseInfo.Instance.ProductLicenseUserCount Then
                MessageBox.Show("Not Allowed to submit sales ! " + System.Environment.NewLine + "Number of Registered POS Terminal exceeded maximum number of licensed users !", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                bIsProcess = False
                FIsOpenedPOSTerminalDB = True
            End If
            If Not FIsOpenedPOSTerminalDB Then
                With SmartClientEmbeddedDB.Instance.MyMallDesignVillage
                    Dim FNotOPenCnt As Integer = 0
                    Dim FNotOpenMsg As New StringBuilder
                    FNotOpenMsg.AppendLine("Disconnected POS Terminal")
                    FNotOpenMsg.AppendLine("================")

                    For Each dr As DataRow In .MallPosReg.Rows
                        If Not SmartLib.GetPOSTerminalConnectionStatus(dr("POSDatabaseConnectionString")) Then
                            With FNotOpenMsg
                                .AppendLine("POS Terminal: " + dr("POSDescription"))
                                .AppendLine("Database Instance: " + dr("POSDatabaseInstance"))
                                .AppendLine("Database Name: " + dr("POSDatabaseName"))
                                .AppendLine("")
                            End With
                            FNotOPenCnt += 1
                        Else
                            FSubmitSales.CreateProcedureForPOSTerminal()
                        End If
                    Next

                    If FNotOPenCnt > 0 Then
                        FNotOpenMsg.AppendLine("Submit Sales Cannot Proceed Due to One or more POS Terminal is Disconnected!")
                        FNotOpenMsg.AppendLine("Please make sure your registered POS Terminal is Turned On!")
                        Using nFrm As New smpsi00030ProcessLog
                            nFrm.txtProcessLog.Text = FNotOpenMsg.ToString
                            nFrm.ShowDialog() 'Modal Show
                        End Using
                        If MessageBox.Show("Proceed to submit sales for connected POS terminal?", "Submit Sales Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
                            bIsProcess = False
                        End If
                    End If
                End With
            End If
        ElseIf TypeOf proc Is SubmitSalesPellaNo Or TypeOf proc Is SubmitSalesEmpireShoppingGallery Then
            'Check Connection For Mall Database
            If Not SmartMallSQLClient.Instance.TestConnection Then
                ' If the mall database cannot be reached, no day is processed, and the reason is
                ' shown in the log dialog instead of a message box.
                bIsProcess = False
                Using nFrm As New smpsi00030ProcessLog
                    nFrm.txtProcessLog.Text = "Process Abort" + vbNewLine + "No connection to mall database."
                    nFrm.ShowDialog() 'Modal Show
                End Using
            End If
        End If

        ' The day loop runs only if no check above set bIsProcess to False. Malls with no
        ' pre-check go straight here after CreateProcedure.
        If bIsProcess Then
            Dim A As Date = dtStart.DateTime
            ' The range is inclusive at both ends. For example, 1 to 3 March gives three
            ' StartProcess calls (1st, 2nd and 3rd), which matches the progress bar Maximum of 3
            ' set in btnSubmit_Click.
            Do While A <= dtEnd.DateTime
                ' Lets the form repaint and handle pending messages between days, because the
                ' whole loop runs on the UI thread.
                Application.DoEvents()
                ' StartProcess receives the shared list and adds its errors to it. One day's
                ' errors do not stop the loop.
                proc.StartProcess(A, FErrMsgList)
                ' The label is set after StartProcess returns, so it names the day just processed.
                ' The last day stays shown until the caller writes the final status.
                lblProgress.Text = String.Format("Processing {0}...", A.ToString("yyyy-MM-dd dddd"))
                pbarMaster.Position += 1
                A = A.AddDays(1)
            Loop
        End If

        ' An empty list after a run means success. After an abort the list is also empty, so
        ' callers must check bIsProcess to tell the two apart.
        Return FErrMsgList
    End Function

    ''' <summary>
    ''' Shows the last mall run's error text in a modal dialog. Using disposes the dialog once it is
    ''' closed.
    ''' </summary>
    Private Sub btnViewLog_Click(sender As Object, e As System.EventArgs) Handles btnViewLog.Click
        Using nFrm As New smpsi00030ProcessLog
            nFrm.txtProcessLog.Text = FProcessLog.Text
            nFrm.ShowDialog() 'Modal Show
        End Using
    End Sub

    ''' <summary>
    ''' Closes the form from the backstage view's Close item.
    ''' </summary>
    Private Sub BackstageViewButtonItemClose_ItemClick(sender As System.Object, e As DevExpress.XtraBars.Ribbon.BackstageViewItemEventArgs) Handles BackstageViewButtonItemClose.ItemClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Auto-submit entry point. Because Shown runs after Load, the external date replaces Load's
    ''' default range.
    ''' </summary>
    Private Sub smpsi40010SubmitSales_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        'Auto Submit Sales Application - Retrieve Submit Sales Date
        With SmartClientEmbeddedDB.Instance
            If .ExternalProgramInputIsAutoSubmitSales Then
                ' A Date compared with Nothing tests against its default value, so the run starts
                ' only when a submission date was actually supplied.
                If .ExternalProgramInputSubmitSalesDate <> Nothing Then
                    dtStart.DateTime = .ExternalProgramInputSubmitSalesDate
                    dtEnd.DateTime = .ExternalProgramInputSubmitSalesDate
                    ' PerformClick runs btnSubmit_Click at once. In auto mode that handler skips
                    ' the confirmation and, on a clean run, exits the application.
                    btnSubmit.PerformClick()
                End If
            End If
        End With
    End Sub

#Region "Submit Sales to Brand Outlet"
    ''' <summary>
    ''' Each failed check shows one message and returns False. For Valmebex, any number of whole weeks
    ''' is accepted as long as the range starts on a Sunday and ends on a Saturday.
    ''' </summary>
    Private Function ValidateBrandOutletInputCriteria() As Boolean
        ' Starts as False. Each check either exits with False or sets True, so a non-Valmebex
        ' outlet that passes the first two checks returns True.
        ValidateBrandOutletInputCriteria = False

        If dtBrandOutletEnd.DateTime < dtBrandOutletStart.DateTime Then
            ValidateBrandOutletInputCriteria = False
            MessageBox.Show("Start Date cannot later than End Date.", "Wrong Date Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        Else
            ValidateBrandOutletInputCriteria = True
        End If

        ' An end date equal to today is allowed. Only dates after today are rejected.
        If dtBrandOutletEnd.DateTime > Now.Date Then
            ValidateBrandOutletInputCriteria = False
            MessageBox.Show("Not Allowed End Date later than current date.", "Wrong Date Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        Else
            ValidateBrandOutletInputCriteria = True
        End If

        If SmartClientEmbeddedDB.Instance.BrandOutletNameToIntegrate = SmartUserSystemSetting.GetSystemBrandOutletName(SmartUserSystemSetting.SystemBrandOutletName.Valmebex) Then
            ' For example, Sunday 1st to Saturday 14th passes both checks as two whole weeks.
            ' Monday 2nd to Saturday 14th fails at the start-date check.
            If dtBrandOutletStart.DateTime.DayOfWeek <> DayOfWeek.Sunday Then
                ValidateBrandOutletInputCriteria = False
                MessageBox.Show("Invalid Start Date!" + vbNewLine + "Valmebex Week should start on Sunday.", "Valmebex Week Start Date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If

            If dtBrandOutletEnd.DateTime.DayOfWeek <> DayOfWeek.Saturday Then
                ValidateBrandOutletInputCriteria = False
                MessageBox.Show("Invalid End Date!" + vbNewLine + "Valmebex Week should end on Saturday.", "Valmebex Week End Date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
        End If
    End Function
    ''' <summary>
    ''' Brand outlet version of execSubmitSales, with no terminal or connection pre-checks. It steps
    ''' through the range one week at a time instead of one day at a time.
    ''' </summary>
    Private Function execSubmitBrandOutletSales(ByVal proc As SubmitSalesBased, ByRef bIsProcess As Boolean) As SmartAccErrMsgList
        Dim FErrMsgList As New SmartAccErrMsgList
        If proc Is Nothing Then
            bIsProcess = False
            Return FErrMsgList
        End If
        proc.CreateShareScript()
        proc.CreateProcedure()

        ' No code before this sets bIsProcess to False, so with a non-null proc it keeps the True
        ' passed in by the caller.
        If bIsProcess Then
            Dim FDate As Date = dtBrandOutletStart.DateTime
            ' Steps 7 days from the start date. For example, Sunday 1st to Saturday 14th calls
            ' StartProcess with the 1st and the 8th; the 15th is past the end, so the loop stops.
            ' That gives 2 calls, matching FWeekCount.
            Do While FDate <= dtBrandOutletEnd.DateTime
                Application.DoEvents()
                proc.StartProcess(FDate, FErrMsgList)
                lblBrandOutletProgress.Text = String.Format("Processing data for week {0}...", FDate.ToString("yyyy-MM-dd dddd"))
                pBarBrandOutletMaster.Position += 1
                ' With Valmebex validation the start is a Sunday, so every date passed to
                ' StartProcess is the Sunday that opens its week.
                FDate = FDate.AddDays(7)
            Loop
        End If

        Return FErrMsgList
    End Function
    ''' <summary>
    ''' Brand outlet counterpart of btnSubmit_Click. It always asks for confirmation and never exits
    ''' the application, because auto-submit applies only to the mall tab.
    ''' </summary>
    Private Sub btnBrandOutletSubmit_Click(sender As System.Object, e As System.EventArgs) Handles btnBrandOutletSubmit.Click
        If Not SmartLicenseInfo.Instance.ProductIsActivate Then
            MessageBox.Show("Please activate the software license to use the function.", "Evaluation Copy", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If Not ValidateBrandOutletInputCriteria() Then Exit Sub

        Dim FDefForeColor As Color
        If MessageBox.Show("Are you sure you want to submit sales now?", "Submit Sales Brand Outlet", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        lblBrandOutletProgress.Appearance.ForeColor = FDefForeColor
        FBrandOutletProcessLog.Clear()

        SmartSQLClient.ReInitInstance(SmartClientEmbeddedDB.Instance.POSDatabaseConnectionString)
        pBarBrandOutletMaster.Position = 0
        ' Counts the Sundays from the start date up to, but not including, the end date. Sunday
        ' 1st to Saturday 14th counts the 1st and the 8th, which gives 2, one progress step per
        ' week processed.
        Dim FWeekCount As Integer = 0
        Dim FDT As Date = dtBrandOutletStart.DateTime
        Do While FDT < dtBrandOutletEnd.DateTime
            If FDT.DayOfWeek = DayOfWeek.Sunday Then FWeekCount += 1
            FDT = DateAdd(DateInterval.Day, 1, FDT)
        Loop
        pBarBrandOutletMaster.Properties.Maximum = FWeekCount

        Dim proc As SubmitSalesBased = Nothing
        ' Valmebex is the only brand outlet handled here. Any other name leaves proc as Nothing, and
        ' the run ends with "Process abort."
        Select Case SmartClientEmbeddedDB.Instance.BrandOutletNameToIntegrate
            Case SmartUserSystemSetting.GetSystemBrandOutletName(SmartUserSystemSetting.SystemBrandOutletName.Valmebex)
                proc = New SubmitBrandOutletSalesValmebex
            Case Else
                proc = Nothing
        End Select

        Dim FIsProcess As Boolean = True
        FBrandOutletProcessLog = execSubmitBrandOutletSales(proc, FIsProcess)
        ' Same three outcomes as the mall tab: green on no errors, red with View Log shown on
        ' errors, and red with View Log hidden on an abort.
        If FIsProcess Then
            If FBrandOutletProcessLog.Count = 0 Then
                lblBrandOutletProgress.Text = "Process completed."
                lblBrandOutletProgress.Appearance.ForeColor = Color.Green
                btnBrandOutletViewLog.Visible = False
            Else
                lblBrandOutletProgress.Text = "Process completed with errors."
                lblBrandOutletProgress.Appearance.ForeColor = Color.Red
                btnBrandOutletViewLog.Visible = True
            End If
        Else
            lblBrandOutletProgress.Text = "Process abort."
            lblBrandOutletProgress.Appearance.ForeColor = Color.Red
            btnBrandOutletViewLog.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Shows the last brand outlet run's error text in a modal dialog. The dialog is disposed when
    ''' it closes.
    ''' </summary>
    Private Sub btnBrandOutletViewLog_Click(sender As System.Object, e As System.EventArgs) Handles btnBrandOutletViewLog.Click
        Using nFrm As New smpsi00030ProcessLog
            nFrm.txtProcessLog.Text = FBrandOutletProcessLog.Text
            nFrm.ShowDialog() 'Modal Show
        End Using
    End Sub
#End Region
End Class
