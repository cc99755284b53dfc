''' <summary>
''' A settings panel for one mall's sales-submission format. On load it fills its editors and a grid
''' of registered POS terminals from the embedded client database. The user can pick an export
''' folder, test the FTP login, register terminals through a dialog and refresh their connection
''' status, then save everything back. MallName must be set before the panel loads, because both
''' load and save compare it with the system mall name and only show a message on a mismatch. The
''' first table in dsMaster is the shared working copy: load fills it, registration and refresh edit
''' it, and save copies it into the stored settings.
''' </summary>
Public Class ucMalltheStarlingFormat

    Private FMallName As String
    Public Property MallName() As String
        Get
            Return FMallName
        End Get
        Set(ByVal value As String)
            FMallName = value
        End Set
    End Property

    Private Sub ucMalltheStarlingFormat_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Skipped in design mode so the designer surface opens without reading the embedded
        ' database.
        If Not Me.DesignMode Then
            If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.theStarling)) Then
                With SmartClientEmbeddedDB.Instance.MyMalltheStarling
                    txtTenantID.EditValue = .TenantID
                    txtFileExportDirectory.EditValue = .FileExportDirectory
                    ' The stored flag is a string, and only "Y" ticks the box; any other value
                    ' leaves it unchecked.
                    chkIsUploadToFtp.Checked = .IsUploadToFtp.Equals("Y")
                    txtFtpAddress.EditValue = .MallFtpAddress
                    txtFtpPortNo.EditValue = .MallFtpPortNo
                    txtFtpUserName.EditValue = .MallFtpUserName
                    txtFtpPassword.EditValue = .MallFtpPassword
                    txtSalesSubmissionEffectiveDate.DateTime = .SalesSubmissionEffectiveDate

                    SmartLib.DBCopyDataTableToDataTableWithColumnExists(.MallPosReg, dsMaster.Tables(0))
                End With
            Else
                MessageBox.Show(String.Format("Format not support for {0}", MallName))
            End If
        End If
    End Sub

    Private Sub txtFileExportDirectory_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFileExportDirectory.ButtonClick
        Using dlg As New FolderBrowserDialog
            dlg.Description = "Select the Folder"
            dlg.RootFolder = Environment.SpecialFolder.MyComputer
            If dlg.ShowDialog() = DialogResult.OK Then
                txtFileExportDirectory.Text = dlg.SelectedPath
            End If
        End Using
    End Sub

    Private Sub btnTestPOSConnection_Click(sender As System.Object, e As System.EventArgs) Handles btnTestPOSConnection.Click
        Using oFtp As New Atp.Net.Ftp
            Try
                ' Uses the system default code page for FTP commands and names.
                oFtp.Encoding = System.Text.Encoding.Default
                ' A non-numeric port makes Convert.ToInt32 throw, which the Catch below reports as
                ' a connection failure.
                oFtp.Connect(txtFtpAddress.Text, Convert.ToInt32(txtFtpPortNo.Text))
                oFtp.Authenticate(txtFtpUserName.Text, txtFtpPassword.Text)
                MessageBox.Show("Connected to Ftp server successfully.", "Test Ftp Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show("Unable to connect Ftp server." & vbCrLf & ex.Message, "Test Ftp Connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Runs after both success and failure, before Using disposes the client.
                oFtp.Disconnect()
            End Try
        End Using
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        If MessageBox.Show("Are you sure you want to save the settings?", "Save Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
            ' Existing grid rows plus one must not exceed the licensed user count. With 3 licensed
            ' users, 2 rows pass (3 <= 3) but 3 rows are refused (4 > 3).
            If dsMaster.Tables("AcMalltheStarlingPOSReg").Rows.Count + 1 <= SmartLicenseInfo.Instance.ProductLicenseUserCount Then
                If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.theStarling)) Then
                    Dim CommonAP As New MalltheStarling
                    With CommonAP
                        .TenantID = txtTenantID.EditValue
                        .FileExportDirectory = txtFileExportDirectory.EditValue
                        .IsUploadToFtp = chkIsUploadToFtp.EditValue
                        .MallFtpAddress = txtFtpAddress.EditValue
                        .MallFtpPortNo = txtFtpPortNo.EditValue
                        .MallFtpUserName = txtFtpUserName.EditValue
                        .MallFtpPassword = txtFtpPassword.EditValue
                        .SalesSubmissionEffectiveDate = txtSalesSubmissionEffectiveDate.DateTime

                        ' DataTable.Clone copies only the schema, so the saved table starts empty
                        ' and holds just the rows copied from the grid.
                        .MallPosReg = SmartClientEmbeddedDB.Instance.MyMalltheStarling.MallPosReg.Clone
                        ' Commits pending grid edits first, which drops rows deleted in the grid
                        ' before they are copied.
                        dsMaster.AcceptChanges()
                        ' When the grid is empty the cloned table stays empty, so saving clears
                        ' all stored registrations.
                        If dsMaster.Tables("AcMalltheStarlingPOSReg").Rows.Count > 0 Then
                            SmartLib.DBCopyDataTableToDataTableWithColumnExists(dsMaster.Tables(0), .MallPosReg)
                        End If

                        Dim datafolder As String = txtFileExportDirectory.Text
                        Dim sentfolder As String
                        ' Builds the archive subfolder with exactly one separator. "C:\Export\"
                        ' and "C:\Export" both give "C:\Export\sent".
                        If datafolder.EndsWith("\") Then
                            sentfolder = datafolder & "sent"
                        Else
                            sentfolder = datafolder & "\sent"
                        End If
                        ' An empty directory creates no folders, even though sentfolder was built
                        ' as "\sent".
                        If Not String.IsNullOrEmpty(datafolder) Then
                            If Not System.IO.Directory.Exists(datafolder) Then
                                System.IO.Directory.CreateDirectory(datafolder)
                            End If
                            If Not System.IO.Directory.Exists(sentfolder) Then
                                System.IO.Directory.CreateDirectory(sentfolder)
                            End If
                        End If
                    End With
                    ' Writes first, then refreshes, so later reads through Instance see the new
                    ' values.
                    SmartClientEmbeddedDB.Instance.WriteProperty_MalltheStarling(CommonAP)
                    SmartClientEmbeddedDB.Instance.RefreshProperty()
                    MessageBox.Show("Mall information saved.", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show(String.Format("Format not support for {0}", MallName))
                End If
            Else
                MessageBox.Show("Not Allowed to save mall information ! " & Environment.NewLine & "POS Terminal Setting exceeded maximum number of licensed users !", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        End If

    End Sub

    Private Sub btnPOSReg_Click(sender As System.Object, e As System.EventArgs) Handles btnPOSReg.Click
        ' Doubling "&" makes WinForms show it literally instead of treating it as a mnemonic
        ' marker.
        Using dlg As New smpsi20120POSRegConnectionDlg(SmartClientEmbeddedDB.Instance.POSProduct.Replace("&", "&&"))
            ' Commits pending edits so the dialog receives the table as the grid currently shows
            ' it.
            dsMaster.AcceptChanges()
            dlg.MallPosPreReg = dsMaster.Tables("AcMalltheStarlingPOSReg")
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                With dlg
                    Dim dr As DataRow
                    dr = dsMaster.Tables("AcMalltheStarlingPOSReg").NewRow()
                    With dlg
                        dr("POSDescription") = .Decription
                        dr("POSDatabaseInstance") = .DatabaseInstanceName
                        dr("POSDatabaseName") = .DatabaseName
                        dr("POSDatabaseUserName") = .UserName
                        dr("POSDatabasePassword") = .Password
                        dr("POSDatabaseIsIntegratedSecurity") = .IsIntegratedSecurityYN
                        dr("POSDatabaseConnectionString") = .ConnectionString
                        ' The new terminal is marked Connected without a separate status check.
                        dr("Status") = "Connected"
                    End With
                    dsMaster.Tables("AcMalltheStarlingPOSReg").Rows.Add(dr)

                    ' After each addition, AcApplicationID is renumbered 1..n in row order, so
                    ' three rows always get 1, 2 and 3 whatever ids they held before.
                    Dim i As Integer = 1
                    With dsMaster.Tables("AcMalltheStarlingPOSReg")
                        For Each mDr As DataRow In dsMaster.Tables("AcMalltheStarlingPOSReg").Rows
                            mDr("AcApplicationID") = i
                            i = i + 1
                        Next
                    End With
                    dsMaster.AcceptChanges()
                End With
            End If
        End Using
    End Sub

    Private Sub btnRefreshStatus_Click(sender As System.Object, e As System.EventArgs) Handles btnRefreshStatus.Click
        ' Disabled while the checks run and re-enabled at the end.
        btnRefreshStatus.Enabled = False

        ' With no registered terminals, nothing is checked and no message appears.
        If dsMaster.Tables("AcMalltheStarlingPOSReg").Rows.Count > 0 Then
            For Each dr As DataRow In dsMaster.Tables("AcMalltheStarlingPOSReg").Rows
                ' Each row's stored connection string is tested, and its Status column is
                ' overwritten with the result.
                If SmartLib.GetPOSTerminalConnectionStatus(dr("POSDatabaseConnectionString")) Then
                    dr("Status") = "Connected"
                Else
                    dr("Status") = "Disconnected"
                End If
            Next
            ' Commits the status changes so they are not left as pending grid edits.
            dsMaster.AcceptChanges()
            MessageBox.Show("Registered POS Terminal Connection Refreshed !", "POS Terminal Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        btnRefreshStatus.Enabled = True
    End Sub
End Class
