' Edits the settings for exporting to the NEX mall: tenant ID, export folder, FTP upload details
' and a grid of registered POS terminal databases held in dsMaster. Load fills the editors from
' the embedded database's MyMallNEX object, but only when MallName equals the NEX system mall
' name. Save builds a new MallNEX from the editors, copies the grid rows into it, creates the
' export folders, writes the object and then refreshes the embedded properties. POS rows are added
' through a connection dialog and renumbered, and their Status text is rebuilt by probing each
' stored connection string. MallName must be set before the control loads, because both Load and
' Save call Equals on it.
Imports DevExpress.XtraEditors
Imports SmartMallPOSSalesSubmit.SmartUserSystemSetting
Imports DevExpress.XtraEditors.Repository
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Controls

Public Class ucMallNEXFormat
    ''' <summary>
    ''' Backing field for MallName; it picks which mall format Load and Save will accept.
    ''' </summary>
    Private FMallName As String

    Public Property MallName() As String
        Get
            Return (FMallName)
        End Get
        Set(ByVal value As String)
            FMallName = value
        End Set
    End Property

    Private Sub ucMallNEXFormat_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' Skips the embedded database entirely when the control is open in the designer.
        If Not Me.DesignMode Then
            If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.NEX)) Then
                With SmartClientEmbeddedDB.Instance().MyMallNEX
                    Me.txtTenantID.EditValue = .TenantID
                    Me.txtFileExportDirectory.EditValue = .FileExportDirectory
                    ' The stored flag is a string, so the box is checked only for an exact "Y";
                    ' any other value, including an empty one, leaves it unchecked.
                    Me.chkIsUploadToFtp.Checked = .IsUploadToFtp.Equals("Y")
                    Me.txtFtpAddress.EditValue = .MallFtpAddress
                    Me.txtFtpPortNo.EditValue = .MallFtpPortNo
                    Me.txtFtpUserName.EditValue = .MallFtpUserName
                    Me.txtFtpPassword.EditValue = .MallFtpPassword

                    ' Retrieve the POS Registration
                    SmartLib.DBCopyDataTableToDataTableWithColumnExists(.MallPosReg, Me.dsMaster.Tables(0))
                End With
            Else
                ' For any other mall name the editors and grid stay empty.
                MessageBox.Show(String.Format("Format not support for {0}", MallName))
            End If

        End If
    End Sub

    Private Sub txtFileExportDirectory_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFileExportDirectory.ButtonClick
        Using fsd As FolderBrowserDialog = New FolderBrowserDialog
            With fsd
                .Description = "Select the Folder"
                .RootFolder = System.Environment.SpecialFolder.MyComputer
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' Save reads this folder back through EditValue for the settings and through
                    ' Text for creating folders.
                    Me.txtFileExportDirectory.Text = fsd.SelectedPath
                End If
            End With
        End Using
    End Sub

    ' FTP Server connection
    Private Sub btnTestPOSConnection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTestPOSConnection.Click

        ' The Finally block disconnects on success and on failure alike, and Using then disposes
        ' the client.
        Using ftpClient As New Atp.Net.Ftp
            Try
                ftpClient.Encoding = System.Text.Encoding.Default
                ' A non-numeric port makes Convert.ToInt32 throw before any connection is tried;
                ' the Catch shows that message like any connection error.
                ftpClient.Connect(txtFtpAddress.Text, Convert.ToInt32(txtFtpPortNo.Text))
                ftpClient.Authenticate(txtFtpUserName.Text, txtFtpPassword.Text)
                MessageBox.Show("Connected to Ftp server successfully.", "Test Ftp Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch excp As Exception
                MessageBox.Show("Unable to connect Ftp server." & vbCrLf & excp.Message, "Test Ftp Connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ftpClient.Disconnect()
            End Try
        End Using

    End Sub

    ' Save the configuration to database
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If MessageBox.Show("Are you sure you want to save the settings?", "Save Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            ' The registered rows plus one must fit in the licensed user count. For example, with
            ' 3 licensed users, 2 rows give 3 <= 3 and the save goes ahead, while 3 rows give 4 >
            ' 3 and it is refused.
            If dsMaster.Tables("AcMallNEXPOSReg").Rows.Count + 1 <= SmartLicenseInfo.Instance.ProductLicenseUserCount Then
                If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.NEX)) Then
                    Dim objMallNex As New MallNEX()
                    With objMallNex

                        .TenantID = Me.txtTenantID.EditValue
                        .FileExportDirectory = Me.txtFileExportDirectory.EditValue
                        .IsUploadToFtp = Me.chkIsUploadToFtp.EditValue
                        .MallFtpAddress = Me.txtFtpAddress.EditValue
                        .MallFtpPortNo = Me.txtFtpPortNo.EditValue
                        .MallFtpUserName = Me.txtFtpUserName.EditValue
                        .MallFtpPassword = Me.txtFtpPassword.EditValue

                        ' DataTable.Clone copies only the schema, so the saved registrations start
                        ' empty and hold exactly the grid's rows. Rows removed in the grid
                        ' therefore drop out, and an empty grid saves an empty table.
                        .MallPosReg = SmartClientEmbeddedDB.Instance().MyMallNEX.MallPosReg.Clone()
                        ' Committing first removes rows marked as deleted, so they are not copied
                        ' into the saved table.
                        Me.dsMaster.AcceptChanges()

                        ' Save the Mall Pos Registration
                        If dsMaster.Tables("AcMallNEXPOSReg").Rows.Count > 0 Then
                            ' Copies only the columns that both tables share.
                            SmartLib.DBCopyDataTableToDataTableWithColumnExists(dsMaster.Tables(0), .MallPosReg)
                        End If

                        Dim FolderPath As String = Me.txtFileExportDirectory.Text

                        Dim NewPath As String
                        ' Both forms end up the same: "D:\Export\" and "D:\Export" each give
                        ' "D:\Export\sent".
                        If FolderPath.EndsWith("\") Then
                            NewPath = FolderPath & "sent"
                        Else
                            NewPath = FolderPath & "\sent"
                        End If

                        ' When a folder is given, both the export folder and its "sent" subfolder
                        ' are created when missing, before the settings are written.
                        If FolderPath <> "" AndAlso (Not System.IO.Directory.Exists(FolderPath)) Then
                            System.IO.Directory.CreateDirectory(FolderPath)
                        End If

                        If FolderPath <> "" AndAlso (Not System.IO.Directory.Exists(NewPath)) Then
                            System.IO.Directory.CreateDirectory(NewPath)
                        End If

                    End With
                    ' Reached only on the NEX branch; the other branch exits before the refresh
                    ' and the success message.
                    SmartClientEmbeddedDB.Instance().WriteProperty_MallNEX(objMallNex)
                Else
                    MessageBox.Show(String.Format("Format not support for {0}", MallName))
                    Exit Sub
                End If

                ' Runs only after a successful write.
                Call SmartClientEmbeddedDB.Instance().RefreshProperty()

                MessageBox.Show("Mall information saved.", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Not Allowed to save mall information ! " & System.Environment.NewLine & "POS Terminal Setting exceeded maximum number of licensed users !", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If


    End Sub

    ' ------------------------------------------
    ' Dynamic Dialog Provider
    ' ------------------------------------------
    Private Sub btnPOSReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPOSReg.Click
        ' Each "&" is doubled so that WinForms shows it as a literal ampersand instead of reading
        ' it as a mnemonic marker.
        Using posConnectDlg As New smpsi20120POSRegConnectionDlg(SmartClientEmbeddedDB.Instance.POSProduct.Replace("&", "&&"))
            With posConnectDlg
                ' Join Table for exclude existing one
                dsMaster.AcceptChanges()
                ' The dialog receives the live table itself, not a copy.
                .MallPosPreReg = dsMaster.Tables("AcMallNEXPOSReg")

                ' Add New
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' The new row takes its values from the dialog's properties after the user
                    ' confirms.
                    Dim newMallPosReg As DataRow = dsMaster.Tables("AcMallNEXPOSReg").NewRow
                    With posConnectDlg
                        newMallPosReg.Item("POSDescription") = .Decription
                        newMallPosReg.Item("POSDatabaseInstance") = .DatabaseInstanceName
                        newMallPosReg.Item("POSDatabaseName") = .DatabaseName
                        newMallPosReg.Item("POSDatabaseUserName") = .UserName
                        newMallPosReg.Item("POSDatabasePassword") = .Password
                        newMallPosReg.Item("POSDatabaseIsIntegratedSecurity") = .IsIntegratedSecurityYN
                        newMallPosReg.Item("POSDatabaseConnectionString") = .ConnectionString
                        newMallPosReg.Item("Status") = "Connected"
                    End With
                    dsMaster.Tables("AcMallNEXPOSReg").Rows.Add(newMallPosReg)

                    With dsMaster.Tables("AcMallNEXPOSReg")
                        ' After each add, AcApplicationID is rebuilt as 1..n in row order, so
                        ' three rows get 1, 2 and 3 whatever numbers they had before.
                        Dim autocount As Integer = 1
                        For Each row As DataRow In dsMaster.Tables("AcMallNEXPOSReg").Rows
                            row.Item("AcApplicationID") = autocount
                            autocount += 1
                        Next
                    End With

                    ' Commits the new row and the renumbering so that neither is left as a pending
                    ' change.
                    Call dsMaster.AcceptChanges()
                End If
            End With
        End Using
    End Sub

    Private Sub btnRefreshStatus_Click(sender As System.Object, e As System.EventArgs) Handles btnRefreshStatus.Click
        ' The button is disabled while the probes run in turn on the UI thread.
        Me.btnRefreshStatus.Enabled = False
        If dsMaster.Tables("AcMallNEXPOSReg").Rows.Count > 0 Then
            For Each row As DataRow In dsMaster.Tables("AcMallNEXPOSReg").Rows
                ' Each row is probed through its own stored connection string, and Status is
                ' rewritten to "Connected" or "Disconnected".
                Dim isConnected As Boolean = SmartLib.GetPOSTerminalConnectionStatus(CStr(row.Item("POSDatabaseConnectionString")))
                If isConnected Then
                    row.Item("Status") = "Connected"
                Else
                    row.Item("Status") = "Disconnected"
                End If
            Next
            ' Commits the status edits so that the rows do not stay marked as modified.
            Call dsMaster.AcceptChanges()
            ' Shown only when there is at least one row; an empty table just toggles the button.
            MessageBox.Show("Registered POS Terminal Connection Refreshed !", "POS Terminal Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Me.btnRefreshStatus.Enabled = True
    End Sub

    Private Sub gvMaster_RowCountChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gvMaster.RowCountChanged
        ' Commits as soon as the grid's row count changes, so a row removed in the grid is dropped
        ' right away instead of waiting as a pending deletion.
        Call dsMaster.AcceptChanges()
    End Sub

End Class
