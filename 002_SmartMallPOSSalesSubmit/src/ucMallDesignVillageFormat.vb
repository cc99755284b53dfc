' A settings control for one mall's sales-export format. Load reads the tenant ID, export folder,
' SFTP settings and registered POS terminals from the embedded settings store into editors and the
' dsMaster dataset, whose first table backs the terminal grid. The terminal dialog and the status
' refresh both work on that same table, so it is the shared state behind the grid, the license
' check and the save. Save asks for confirmation, checks the license count, builds a new settings
' object from the editors and grid, makes sure the export and "sent" folders exist, writes the
' object, then refreshes the store.
Imports System.IO
Imports ComponentPro.Net
Imports System.Text

Public Class ucMallDesignVillageFormat

    Private FMallName As String
    ''' <summary>
    ''' Must be set before the control loads: Load and Save compare it against the store's mall
    ''' name, and only a match allows reading or writing settings.
    ''' </summary>
    Public Property MallName() As String
        Get
            Return FMallName
        End Get
        Set(ByVal value As String)
            FMallName = value
        End Set
    End Property


    Private Sub ucMallDesignVillageFormat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Skipped in the designer, so opening the form there does not read the settings store.
        If Me.DesignMode = False Then
            txtTenantID.Properties.MaxLength = 8
            If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.DesignVillage)) = True Then
                With SmartClientEmbeddedDB.Instance().MyMallDesignVillage
                    txtTenantID.EditValue = .TenantID
                    txtFileExportDirectory.EditValue = .FileExportDirectory
                    ' The store keeps the flag as text, and only "Y" ticks the box.
                    chkIsUploadToSFtp.Checked = .IsUploadToSFtp.Equals("Y")
                    txtSFtpAddress.EditValue = .MallSFtpAddress
                    txtSFtpPortNo.EditValue = .MallSFtpPortNo
                    txtSFtpUserName.EditValue = .MallSFtpUserName
                    txtSFtpPassword.EditValue = .MallSFtpPassword
                    txtSFtpRemotePath.EditValue = .MallSFtpRemotePath
                    ' Only columns present in both tables are copied into the grid's table.
                    SmartLib.DBCopyDataTableToDataTableWithColumnExists(.MallPosReg, dsMaster.Tables(0))
                End With
            Else
                MessageBox.Show(String.Format("Format not support for {0}", MallName))
            End If
        End If
    End Sub

    Private Sub txtFileExportDirectory_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFileExportDirectory.ButtonClick
        Using f As New FolderBrowserDialog
            f.Description = "Select the Folder"
            f.RootFolder = System.Environment.SpecialFolder.MyComputer
            If f.ShowDialog = DialogResult.OK Then
                txtFileExportDirectory.Text = f.SelectedPath
            End If
        End Using
    End Sub

    Private Sub btnTestSFtpConnection_Click(sender As Object, e As EventArgs) Handles btnTestSFtpConnection.Click
        Using s As New Sftp()
            Try
                s.Encoding = System.Text.Encoding.Default
                ' A port that is not a number makes ToInt32 throw, and the catch reports it like
                ' any other connection failure.
                s.Connect(txtSFtpAddress.Text, Convert.ToInt32(txtSFtpPortNo.Text))
                s.Authenticate(txtSFtpUserName.Text, txtSFtpPassword.Text)
                If Trim(txtSFtpRemotePath.Text) <> "" Then
                    If s.DirectoryExists(Trim(txtSFtpRemotePath.Text)) = False Then
                        MessageBox.Show("Invalid Remote Path!", "Remote Path Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' Leaves the Try without the success message, while the Finally block
                        ' still disconnects.
                        Exit Try
                    End If
                End If
                MessageBox.Show("Connected to SFtp server successfully.", "Test SFtp Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show("Unable to connect SFtp server." & vbCrLf & ex.Message, "Test SFtp Connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                s.Disconnect()
            End Try
        End Using

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If MessageBox.Show("Are you sure you want to save the settings?", "Save Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

            ' Saving needs fewer registered terminals than licensed users. With a license count of
            ' 3, two rows give 3 > 3, which is false, so the save goes ahead, but three rows give
            ' 4 > 3 and the save is refused.
            If Not dsMaster.Tables("AcMallDesignVillagePosReg").Rows.Count + 1 > SmartLicenseInfo.Instance().ProductLicenseUserCount Then

                If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.DesignVillage)) = True Then
                    Dim MallDesignVillage As New MallDesignVillage

                    With MallDesignVillage
                        .TenantID = txtTenantID.EditValue
                        .FileExportDirectory = txtFileExportDirectory.EditValue
                        .IsUploadToSFtp = chkIsUploadToSFtp.EditValue
                        .MallSFtpAddress = txtSFtpAddress.EditValue
                        .MallSFtpPortNo = txtSFtpPortNo.EditValue
                        .MallSFtpUserName = txtSFtpUserName.EditValue
                        .MallSFtpPassword = txtSFtpPassword.EditValue
                        .MallSFtpRemotePath = txtSFtpRemotePath.EditValue
                        ' The stored registry is cloned rather than reused, so the grid rows are
                        ' written into a separate table and the store's own table is not modified
                        ' here.
                        .MallPosReg = SmartClientEmbeddedDB.Instance().MyMallDesignVillage.MallPosReg.Clone()

                        ' Commits pending grid edits so the row count and copy below see what the
                        ' grid shows.
                        dsMaster.AcceptChanges()
                        If dsMaster.Tables("AcMallDesignVillagePosReg").Rows.Count > 0 Then
                            SmartLib.DBCopyDataTableToDataTableWithColumnExists(dsMaster.Tables(0), .MallPosReg)
                        End If

                        Dim exportDirectory As String = txtFileExportDirectory.Text
                        Dim backupDirectory As String
                        ' Both forms end in the same path: "C:\Export\" and "C:\Export" each give
                        ' "C:\Export\sent".
                        If exportDirectory.EndsWith("\") Then
                            backupDirectory = exportDirectory & "sent"
                        Else
                            backupDirectory = exportDirectory & "\sent"
                        End If

                        ' An empty path is left alone. An invalid one makes CreateDirectory throw,
                        ' which leaves the handler before the settings are written.
                        If Not String.IsNullOrWhiteSpace(exportDirectory) AndAlso Not Directory.Exists(exportDirectory) Then
                            Directory.CreateDirectory(exportDirectory)
                        End If

                        ' The "sent" folder is only made when an export path is given, mirroring
                        ' the check above.
                        If Not String.IsNullOrWhiteSpace(exportDirectory) AndAlso Not Directory.Exists(backupDirectory) Then
                            Directory.CreateDirectory(backupDirectory)
                        End If
                    End With

                    ' Only reached on a matching mall name, because the other branch exits before
                    ' the refresh and the success message.
                    SmartClientEmbeddedDB.Instance().WriteProperty_MallDesignVillage(MallDesignVillage)
                Else
                    MessageBox.Show(String.Format("Format not support for {0}", MallName))
                    Exit Sub
                End If
                SmartClientEmbeddedDB.Instance().RefreshProperty()
                MessageBox.Show("Mall information saved.", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Not Allowed to save mall information ! " & Environment.NewLine & "POS Terminal Setting exceeded maximum number of licensed users !", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    Private Sub btnPOSReg_Click(sender As Object, e As EventArgs) Handles btnPOSReg.Click
        ' Doubling "&" keeps WinForms from reading it as a mnemonic marker, so a product name
        ' containing "&" shows as written.
        Using dlg As New smpsi20120POSRegConnectionDlg(SmartClientEmbeddedDB.Instance().POSProduct.Replace("&", "&&"))
            ' Commits pending edits before the dialog gets the table.
            dsMaster.AcceptChanges()
            ' The dialog receives the current terminal table itself.
            dlg.MallPosPreReg = dsMaster.Tables("AcMallDesignVillagePosReg")
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                With dlg
                    ' The new row takes the connection details the dialog gathered and is marked
                    ' "Connected" without a separate test.
                    Dim Dr As DataRow = dsMaster.Tables("AcMallDesignVillagePosReg").NewRow
                    With dlg
                        Dr("POSDescription") = .Decription
                        Dr("POSDatabaseInstance") = .DatabaseInstanceName
                        Dr("POSDatabaseName") = .DatabaseName
                        Dr("POSDatabaseUserName") = .UserName
                        Dr("POSDatabasePassword") = .Password
                        Dr("POSDatabaseIsIntegratedSecurity") = .IsIntegratedSecurityYN
                        Dr("POSDatabaseConnectionString") = .ConnectionString
                        Dr("Status") = "Connected"
                    End With
                    dsMaster.Tables("AcMallDesignVillagePosReg").Rows.Add(Dr)
                    With dsMaster.Tables("AcMallDesignVillagePosReg")
                        ' AcApplicationID is renumbered 1 to n in row order after each add, so
                        ' removed rows leave no gaps; with three rows the IDs become 1, 2, 3.
                        Dim Num As Integer = 1
                        For Each Row As DataRow In dsMaster.Tables("AcMallDesignVillagePosReg").Rows
                            Row("AcApplicationID") = Num
                            Num += 1
                        Next
                    End With
                    dsMaster.AcceptChanges()
                End With

            End If
        End Using
    End Sub

    Private Sub btnRefreshStatus_Click(sender As Object, e As EventArgs) Handles btnRefreshStatus.Click
        ' Disabled while each terminal's connection is checked one after another on the UI thread,
        ' then re-enabled at the end.
        btnRefreshStatus.Enabled = False
        ' With no terminals registered nothing is checked and no message is shown.
        If dsMaster.Tables("AcMallDesignVillagePosReg").Rows.Count > 0 Then
            For Each rowMaster As DataRow In dsMaster.Tables("AcMallDesignVillagePosReg").Rows
                If SmartLib.GetPOSTerminalConnectionStatus(rowMaster("POSDatabaseConnectionString")) Then
                    rowMaster("Status") = "Connected"
                Else
                    rowMaster("Status") = "Disconnected"
                End If
            Next
            ' Commits the status changes so they are not left as pending edits.
            dsMaster.AcceptChanges()
            MessageBox.Show("Registered POS Terminal Connection Refreshed !", "POS Terminal Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        btnRefreshStatus.Enabled = True
    End Sub

    Private Sub gvMaster_RowCountChanged(sender As Object, e As EventArgs) Handles gvMaster.RowCountChanged
        ' Committing on each row-count change removes rows deleted in the grid from the table, so
        ' Rows.Count matches the visible rows for the license check.
        dsMaster.AcceptChanges()
    End Sub

    Private Sub txtTenantID_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTenantID.KeyPress
        ' Only digits and control keys such as Backspace get through; together with the
        ' 8-character limit set in Load, typed tenant IDs are numeric and at most eight
        ' characters.
        If Char.IsDigit(e.KeyChar) = False And Char.IsControl(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub
End Class
