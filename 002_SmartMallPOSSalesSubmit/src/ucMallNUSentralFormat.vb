''' <summary>
''' Edits and saves the NU Sentral mall export settings: tenant ID, export folder, FTP upload
''' details and the list of registered POS terminal databases. On load, the editors and the grid's
''' dataset are filled from the embedded DB's stored NU Sentral settings. On save, a new settings
''' object is built from the editors and the grid table, written back, and the stored properties are
''' refreshed. The POS registration table in dsMaster is the shared state: the register dialog adds
''' rows to it, refresh status rewrites their Status, and save copies it out. Load and save act only
''' when MallName matches the system's NU Sentral mall name.
''' </summary>
Public Class ucMallNUSentralFormat
    Public Property MallName As String

    Private Sub ucMallNUSentralFormat_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Skipped in the designer so the stored settings are not read while the control is being
        ' laid out.
        If Not Me.DesignMode Then
            If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.NUSentral)) = True Then
                With SmartClientEmbeddedDB.Instance.MyMallNUSentral
                    txtTenantID.EditValue = .TenantID
                    txtFileExportDirectory.EditValue = .FileExportDirectory
                    ' The stored flag is text, so only exactly "Y" checks the box.
                    chkIsUploadToFtp.Checked = .IsUploadToFtp.Equals("Y")
                    txtFtpAddress.EditValue = .MallFtpAddress
                    txtFtpPortNo.EditValue = .MallFtpPortNo
                    txtFtpUserName.EditValue = .MallFtpUserName
                    txtFtpPassword.EditValue = .MallFtpPassword
                    ' Copies the stored POS registrations into the grid's table, matching only
                    ' columns that exist in both.
                    SmartLib.DBCopyDataTableToDataTableWithColumnExists(.MallPosReg, dsMaster.Tables(0))
                End With
            Else
                MessageBox.Show(String.Format("Format not support for {0}", MallName))
            End If
        End If
    End Sub

    Private Sub txtFileExportDirectory_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFileExportDirectory.ButtonClick
        'Create a new instance of the FolderBrowserDialog class.
        Using browserDlg As New System.Windows.Forms.FolderBrowserDialog
            browserDlg.Description = "Select the Folder"
            'The user can start the dialog box in this location.
            browserDlg.RootFolder = Environment.SpecialFolder.MyComputer

            'Show the FolderBrowserDialog.
            If browserDlg.ShowDialog() = DialogResult.OK Then
                txtFileExportDirectory.Text = browserDlg.SelectedPath
            End If
        End Using
    End Sub
    Private Sub btnTestPOSConnection_Click(sender As Object, e As EventArgs) Handles btnTestPOSConnection.Click
        Using ftp As New Atp.Net.Ftp
            Try
                ftp.Encoding = System.Text.Encoding.Default
                ' A blank or non-numeric port makes Convert.ToInt32 throw here, which lands in the
                ' Catch and is shown as a connection failure.
                ftp.Connect(txtFtpAddress.Text, Convert.ToInt32(txtFtpPortNo.Text))
                ftp.Authenticate(txtFtpUserName.Text, txtFtpPassword.Text)
                MessageBox.Show("Connected to Ftp server successfully.", "Test Ftp Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show("Unable to connect Ftp server." & Environment.NewLine & ex.Message, "Test Ftp Connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Runs even when Connect or Authenticate failed, before the Using block disposes
                ' the client.
                ftp.Disconnect()
            End Try
        End Using
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If MessageBox.Show("Are you sure you want to save the settings?", "Save Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            ' The new total must fit the licensed user count, with one extra slot counted; for
            ' example, with 5 licensed users, 4 registered terminals pass (4 + 1 <= 5) but 5 do
            ' not.
            If dsMaster.Tables("AcMallNUSentralPOSReg").Rows.Count + 1 <= SmartLicenseInfo.Instance.ProductLicenseUserCount Then
                If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.NUSentral)) = True Then
                    Dim mall As New MallNUSentral
                    With mall
                        .TenantID = txtTenantID.EditValue
                        .FileExportDirectory = txtFileExportDirectory.EditValue
                        .IsUploadToFtp = chkIsUploadToFtp.EditValue
                        .MallFtpAddress = txtFtpAddress.EditValue
                        .MallFtpPortNo = txtFtpPortNo.EditValue
                        .MallFtpUserName = txtFtpUserName.EditValue
                        .MallFtpPassword = txtFtpPassword.EditValue
                        ' Starts from a clone of the stored registration, so the grid rows below
                        ' are copied into a fresh object rather than the one the embedded DB
                        ' holds.
                        .MallPosReg = SmartClientEmbeddedDB.Instance.MyMallNUSentral.MallPosReg.Clone
                        ' Commits pending grid edits so the copy sees them as ordinary rows.
                        dsMaster.AcceptChanges()
                        ' With no grid rows, the clone is written as is.
                        If dsMaster.Tables("AcMallNUSentralPOSReg").Rows.Count > 0 Then
                            SmartLib.DBCopyDataTableToDataTableWithColumnExists(dsMaster.Tables(0), .MallPosReg)
                        End If

                        Dim filedirectory As String = txtFileExportDirectory.Text
                        Dim sentdirectory As String
                        ' Appends "sent" with exactly one separator: both "C:\Export" and
                        ' "C:\Export\" give "C:\Export\sent".
                        If filedirectory.EndsWith("\") = True Then
                            sentdirectory = filedirectory & "sent"
                        Else
                            sentdirectory = filedirectory & "\sent"
                        End If
                        ' When a folder is given, both folders are created on save when they are missing.
                        If Not String.IsNullOrWhiteSpace(filedirectory) AndAlso System.IO.Directory.Exists(filedirectory) = False Then
                            System.IO.Directory.CreateDirectory(filedirectory)
                        End If
                        If Not String.IsNullOrWhiteSpace(filedirectory) AndAlso System.IO.Directory.Exists(sentdirectory) = False Then
                            System.IO.Directory.CreateDirectory(sentdirectory)
                        End If
                    End With
                    SmartClientEmbeddedDB.Instance.WriteProperty_MallNUSentral(mall)
                    ' Reloads the stored settings so later reads of MyMallNUSentral see what was
                    ' just written.
                    SmartClientEmbeddedDB.Instance.RefreshProperty()
                    MessageBox.Show("Mall information saved.", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show(String.Format("Format not support for {0}", MallName))
                End If
            Else
                MessageBox.Show("Not Allowed to save mall information ! " & Environment.NewLine &
                                "POS Terminal Setting exceeded maximum number of licensed users !", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub
    Private Sub btnPOSReg_Click(sender As Object, e As EventArgs) Handles btnPOSReg.Click
        ' Ampersands are doubled so WinForms shows them literally instead of treating them as
        ' mnemonic markers.
        Using dlg As New smpsi20120POSRegConnectionDlg(SmartClientEmbeddedDB.Instance.POSProduct.Replace("&", "&&"))
            dsMaster.AcceptChanges()
            ' The dialog receives the current registrations, committed first, so it can check the
            ' new entry against them.
            dlg.MallPosPreReg = dsMaster.Tables("AcMallNUSentralPOSReg")
            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim dr As System.Data.DataRow = dsMaster.Tables("AcMallNUSentralPOSReg").NewRow
                With dlg
                    dr("POSDescription") = .Decription
                    dr("POSDatabaseInstance") = .DatabaseInstanceName
                    dr("POSDatabaseName") = .DatabaseName
                    dr("POSDatabaseUserName") = .UserName
                    dr("POSDatabasePassword") = .Password
                    dr("POSDatabaseIsIntegratedSecurity") = .IsIntegratedSecurityYN
                    dr("POSDatabaseConnectionString") = .ConnectionString
                    ' Newly registered terminals start as Connected; use Refresh Status to recheck
                    ' them.
                    dr("Status") = "Connected"
                End With
                dsMaster.Tables("AcMallNUSentralPOSReg").Rows.Add(dr)
                With dsMaster.Tables("AcMallNUSentralPOSReg")
                    ' Renumbers every row after the add, so IDs always run 1..n in row order;
                    ' three rows get 1, 2 and 3.
                    Dim vPOSCounter As Integer = 1
                    For Each drow As System.Data.DataRow In dsMaster.Tables("AcMallNUSentralPOSReg").Rows
                        drow("AcApplicationID") = vPOSCounter
                        vPOSCounter += 1
                    Next
                End With
                dsMaster.AcceptChanges()
            End If
        End Using
    End Sub


    Private Sub btnRefreshStatus_Click(sender As Object, e As EventArgs) Handles btnRefreshStatus.Click
        btnRefreshStatus.Enabled = False
        ' With an empty table nothing is checked and no message is shown; the button is still
        ' re-enabled below.
        If dsMaster.Tables("AcMallNUSentralPOSReg").Rows.Count > 0 Then
            For Each row As System.Data.DataRow In dsMaster.Tables("AcMallNUSentralPOSReg").Rows
                ' Each terminal is tested one by one with its stored connection string, so the UI
                ' waits for every check to finish.
                If SmartLib.GetPOSTerminalConnectionStatus(row("POSDatabaseConnectionString")) = True Then
                    row("Status") = "Connected"
                Else
                    row("Status") = "Disconnected"
                End If
            Next
            dsMaster.AcceptChanges()
            MessageBox.Show("Registered POS Terminal Connection Refreshed !", "POS Terminal Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        btnRefreshStatus.Enabled = True
    End Sub

    Private Sub gvMaster_RowCountChanged(sender As Object, e As EventArgs) Handles gvMaster.RowCountChanged
        ' Commits each row add or delete made in the grid, keeping the table free of pending
        ' changes before save or register reads it.
        dsMaster.AcceptChanges()
    End Sub
End Class
