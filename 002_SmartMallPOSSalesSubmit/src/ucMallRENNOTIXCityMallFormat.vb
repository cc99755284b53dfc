' Settings editor for one mall's sales-export format: it loads the stored tenant, export folder,
' SFTP and POS-terminal registration values from the embedded database into the controls, and
' writes them back when saved. MallName must be set before the control loads, because both loading
' and saving first compare it with the system's name for this mall. The grid's dataset is the
' working copy of the POS registrations, and the add, refresh and row-count handlers call
' AcceptChanges on it. Saving builds a new settings object from the controls and the grid, creates
' the export folders, writes the object, then refreshes the shared instance.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.IO
Imports System.Data

Public Class ucMallRENNOTIXCityMallFormat

    Private FMallName As String
    Property MallName() As String
        Get
            Return FMallName
        End Get
        Set(ByVal value As String)
            FMallName = value
        End Set
    End Property

    Private Sub ucMallRENNOTIXCityMallFormat_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Me.DesignMode = False Then

            ' Together with the digit-only KeyPress filter, this holds the tenant ID to at most
            ' eight typed digits.
            txtTenantID.Properties.MaxLength = 8

            ' A MallName left as Nothing makes this Equals call throw, so the property must be
            ' assigned before Load runs.
            If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.RENNOTIXCityMall)) Then

                Dim pMallData As MallRENNOTIXCityMall

                pMallData = SmartClientEmbeddedDB.Instance.MyMallRENNOTIXCityMall
                txtTenantID.EditValue = pMallData.TenantID
                txtFileExportDirectory.EditValue = pMallData.FileExportDirectory
                ' The stored flag is a string, and only an exact "Y" ticks the box; any other
                ' value leaves it unchecked.
                chkIsUploadToSFtp.Checked = pMallData.IsUploadToSFtp.Equals("Y")
                txtSFtpAddress.EditValue = pMallData.MallSFtpAddress
                txtSFtpPortNo.EditValue = pMallData.MallSFtpPortNo
                txtSFtpUserName.EditValue = pMallData.MallSFtpUserName
                txtSFtpPassword.EditValue = pMallData.MallSFtpPassword
                txtSFtpRemotePath.EditValue = pMallData.MallSFtpRemotePath
                ' Only columns found in both tables are copied, so the stored registration rows
                ' fill the grid's first table.
                SmartLib.DBCopyDataTableToDataTableWithColumnExists(pMallData.MallPosReg, dsMaster.Tables(0))

                pMallData = Nothing
            Else
                MessageBox.Show(String.Format("Format not support for {0}", MallName))
            End If

        End If
    End Sub

    Private Sub txtFileExportDirectory_ButtonClick(ByVal sender As System.Object, ByVal e As ButtonPressedEventArgs) Handles txtFileExportDirectory.ButtonClick
        Using fbd As New FolderBrowserDialog()
            fbd.Description = "Select the Folder"
            fbd.RootFolder = Environment.SpecialFolder.MyComputer
            If fbd.ShowDialog() = DialogResult.OK Then
                txtFileExportDirectory.Text = fbd.SelectedPath
            End If
        End Using
    End Sub

    Private Sub btnTestSFtpConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestSFtpConnection.Click

        Using sftp As New ComponentPro.Net.Sftp

            Try
                sftp.Encoding = System.Text.Encoding.Default

                ' A blank or non-numeric port makes Convert.ToInt32 throw, and the Catch below
                ' reports that as a failed connection.
                sftp.Connect(txtSFtpAddress.Text, Convert.ToInt32(txtSFtpPortNo.Text))
                sftp.Authenticate(txtSFtpUserName.Text, txtSFtpPassword.Text)
                ' The remote path is checked only when it is not blank, so an empty path passes
                ' the test on connection and login alone.
                If Trim(txtSFtpRemotePath.Text) <> "" Then
                    If Not sftp.DirectoryExists(Trim(txtSFtpRemotePath.Text)) Then
                        MessageBox.Show("Invalid Remote Path!", "Remote Path Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' Leaving from inside the Try still runs the Finally block, so the session
                        ' is disconnected on this path too.
                        Exit Sub
                    End If

                End If


                MessageBox.Show("Connected to SFtp server successfully.", "Test SFtp Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                MessageBox.Show("Unable to connect SFtp server." & vbNewLine & ex.Message, "Test SFtp Connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                sftp.Disconnect()
            End Try

        End Using

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If MessageBox.Show("Are you sure you want to save the settings?", "Save Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

            ' The +1 keeps the number of terminal rows below the licensed user count: with a
            ' licence for 3 users, 2 rows pass (3 > 3 is false) but 3 rows are blocked (4 > 3).
            If (dsMaster.Tables("AcMallRENNOTIXCityMallPOSReg").Rows.Count + 1) > SmartLicenseInfo.Instance.ProductLicenseUserCount Then
                MessageBox.Show("Not Allowed to save mall information ! " & Environment.NewLine & "POS Terminal Setting exceeded maximum number of licensed users !", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.RENNOTIXCityMall)) Then

                Dim pMallData As New MallRENNOTIXCityMall()
                With pMallData
                    .TenantID = txtTenantID.EditValue
                    .FileExportDirectory = txtFileExportDirectory.EditValue
                    .IsUploadToSFtp = chkIsUploadToSFtp.EditValue
                    .MallSFtpAddress = txtSFtpAddress.EditValue
                    .MallSFtpPortNo = txtSFtpPortNo.EditValue
                    .MallSFtpUserName = txtSFtpUserName.EditValue
                    .MallSFtpPassword = txtSFtpPassword.EditValue
                    .MallSFtpRemotePath = txtSFtpRemotePath.EditValue
                    ' The registration table is taken from the stored settings, and the grid rows
                    ' are copied into it just below.
                    .MallPosReg = SmartClientEmbeddedDB.Instance.MyMallRENNOTIXCityMall.MallPosReg.Clone
                    ' Pending grid edits are committed before the copy, so the rows copied are the
                    ' accepted ones.
                    dsMaster.AcceptChanges()
                    ' With an empty grid nothing is copied, and the table taken from storage is
                    ' saved as it is.
                    If dsMaster.Tables("AcMallRENNOTIXCityMallPOSReg").Rows.Count > 0 Then
                        SmartLib.DBCopyDataTableToDataTableWithColumnExists(dsMaster.Tables(0), .MallPosReg)
                    End If


                    Dim pDirectory As String = txtFileExportDirectory.Text
                    Dim pSentFileDirectory As String
                    ' Both forms give the same subfolder, for example "C:\Exp\" and "C:\Exp" both
                    ' become "C:\Exp\sent".
                    If pDirectory.EndsWith("\") Then
                        pSentFileDirectory = pDirectory & "sent"
                    Else
                        pSentFileDirectory = pDirectory & "\sent"
                    End If
                    ' When a folder is given, the export folder and its "sent" subfolder are
                    ' created on save if they do not exist yet.
                    If Trim(pDirectory) <> "" AndAlso Not Directory.Exists(pDirectory) Then
                        Directory.CreateDirectory(pDirectory)
                    End If
                    If Trim(pDirectory) <> "" AndAlso Not Directory.Exists(pSentFileDirectory) Then
                        Directory.CreateDirectory(pSentFileDirectory)
                    End If

                End With

                ' The write happens only for the supported mall; the other branch exits before the
                ' refresh and the success message.
                SmartClientEmbeddedDB.Instance.WriteProperty_MallRENNOTIXCityMall(pMallData)
            Else
                MessageBox.Show(String.Format("Format not support for {0}", MallName))
                Exit Sub
            End If

            SmartClientEmbeddedDB.Instance.RefreshProperty()

            MessageBox.Show("Mall information saved.", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    Private Sub btnPOSReg_Click(sender As System.Object, e As System.EventArgs) Handles btnPOSReg.Click

        ' The product name has its ampersands doubled so that they are not read as mnemonic
        ' markers if the name is shown in control text.
        Using pDialog As New smpsi20120POSRegConnectionDlg(SmartClientEmbeddedDB.Instance.POSProduct.Replace("&", "&&"))
            dsMaster.AcceptChanges()
            ' The dialog is given the live registration table, which was committed just above.
            pDialog.MallPosPreReg = dsMaster.Tables("AcMallRENNOTIXCityMallPosReg")
            If pDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                With pDialog
                    Dim pNewRowData As DataRow = dsMaster.Tables("AcMallRENNOTIXCityMallPosReg").NewRow
                    pNewRowData.Item("POSDescription") = .Decription
                    pNewRowData.Item("POSDatabaseInstance") = .DatabaseInstanceName
                    pNewRowData.Item("POSDatabaseName") = .DatabaseName
                    pNewRowData.Item("POSDatabaseUserName") = .UserName
                    pNewRowData.Item("POSDatabasePassword") = .Password
                    pNewRowData.Item("POSDatabaseIsIntegratedSecurity") = .IsIntegratedSecurityYN
                    pNewRowData.Item("POSDatabaseConnectionString") = .ConnectionString
                    ' A terminal added through the dialog starts as "Connected" without a separate
                    ' check here.
                    pNewRowData.Item("Status") = "Connected"
                    dsMaster.Tables("AcMallRENNOTIXCityMallPosReg").Rows.Add(pNewRowData)
                    With dsMaster.Tables("AcMallRENNOTIXCityMallPosReg")
                        ' After each addition every row is renumbered from 1 in table order, so
                        ' with three rows the IDs become 1, 2 and 3 whatever they were before.
                        Dim RowsCount As Integer = 1
                        For Each pRowData As DataRow In dsMaster.Tables("AcMallRENNOTIXCityMallPosReg").Rows
                            pRowData.Item("AcApplicationID") = RowsCount
                            RowsCount += 1
                        Next
                    End With
                    dsMaster.AcceptChanges()
                End With
            End If
        End Using

    End Sub

    Private Sub btnRefreshStatus_Click(sender As System.Object, e As System.EventArgs) Handles btnRefreshStatus.Click
        ' The button stays disabled while each terminal's connection is checked in turn, so the
        ' refresh cannot be started twice at once.
        btnRefreshStatus.Enabled = False
        If dsMaster.Tables("AcMallRENNOTIXCityMallPosReg").Rows.Count > 0 Then
            For Each pRowData As DataRow In dsMaster.Tables("AcMallRENNOTIXCityMallPosReg").Rows
                ' Each row's stored connection string is tested, and its Status is overwritten
                ' with the result.
                If SmartLib.GetPOSTerminalConnectionStatus(pRowData.Item("POSDatabaseConnectionString")) Then
                    pRowData.Item("Status") = "Connected"
                Else
                    pRowData.Item("Status") = "Disconnected"
                End If
            Next
            dsMaster.AcceptChanges()
            ' The confirmation appears only when at least one terminal is registered; with an
            ' empty table the click just re-enables the button.
            MessageBox.Show("Registered POS Terminal Connection Refreshed !", "POS Terminal Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        btnRefreshStatus.Enabled = True
    End Sub

    Private Sub gvMaster_RowCountChanged(sender As Object, e As System.EventArgs) Handles gvMaster.RowCountChanged
        ' Rows added or removed through the grid are committed at once, so the dataset holds no
        ' pending row changes when it is saved or handed to the registration dialog.
        dsMaster.AcceptChanges()
    End Sub

    Private Sub txtTenantID_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTenantID.KeyPress
        ' Digits and control keys such as Backspace pass; every other keystroke is swallowed.
        If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

End Class
