' A settings control for one mall format that shows stored values, lets the user edit them, and
' saves them back to the embedded store, but only when MallName equals the KLIA2 mall name. The
' table "AcMallKLIA2POSReg" (also reached as dsMaster.Tables(0)) is shared by every handler. Load
' fills it from the stored registrations, the registration dialog adds rows to it, refresh
' rewrites each row's Status, and Save copies it into the record being written. MallName must be
' set before the control loads, because Load calls Equals on it.
Imports System.ComponentModel
Imports System.IO

Public Class ucMallKLIAFormat

#Region "Property"
    Private FMallName As String

    ''' <summary>
    ''' Picks the format; Load and Save act only when it matches the KLIA2 mall name, otherwise they
    ''' show an unsupported-format message.
    ''' </summary>
    Public Property MallName() As String
        Get
            Return FMallName
        End Get
        Set(ByVal value As String)
            FMallName = value
        End Set
    End Property

#End Region

    Private Sub ucMallKLIAFormat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' In the designer, the embedded store and settings are not read at all.
        If Not Me.DesignMode Then
            If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.KLIA2)) Then
                Dim Mall As MallKLIA = SmartClientEmbeddedDB.Instance.MyMallKLIA
                txtTenantID.EditValue = Mall.TenantID
                txtFileExportDirectory.EditValue = Mall.FileExportDirectory
                ' The flag is stored as text, and only "Y" checks the box.
                chkIsUploadToFtp.Checked = Mall.IsUploadToFtp.Equals("Y")
                txtFtpAddress.EditValue = Mall.MallFtpAddress
                txtFtpPortNo.EditValue = Mall.MallFtpPortNo
                txtFtpUserName.EditValue = Mall.MallFtpUserName
                txtFtpPassword.EditValue = Mall.MallFtpPassword
                ' Fills the grid's table with the stored POS registrations.
                SmartLib.DBCopyDataTableToDataTableWithColumnExists(Mall.MallPosReg, dsMaster.Tables(0))
                Mall = Nothing
            Else
                MessageBox.Show(String.Format("Format not support for {0}", MallName))
            End If

        End If
    End Sub

    Private Sub txtFileExportDirectory_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFileExportDirectory.ButtonClick
        Using browse As FolderBrowserDialog = New FolderBrowserDialog
            browse.Description = "Select the Folder"
            ' Starting at MyComputer lets the user pick a folder on any drive.
            browse.RootFolder = Environment.SpecialFolder.MyComputer
            If browse.ShowDialog() = DialogResult.OK Then
                txtFileExportDirectory.Text = browse.SelectedPath
            End If
        End Using

    End Sub

    Private Sub btnTestPOSConnection_Click(sender As Object, e As System.EventArgs) Handles btnTestPOSConnection.Click
        Using ftp As New Atp.Net.Ftp()
            Try
                ftp.Encoding = System.Text.Encoding.Default
                ' A non-numeric port makes Convert.ToInt32 throw, which the Catch reports as a
                ' failed connection.
                ftp.Connect(txtFtpAddress.Text, Convert.ToInt32(txtFtpPortNo.Text))
                ftp.Authenticate(txtFtpUserName.Text, txtFtpPassword.Text)
                MessageBox.Show("Connected to Ftp server successfully.", "Test Ftp Connection", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show("Unable to connect Ftp server." & vbCrLf + ex.Message, "Test Ftp Connection", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            Finally
                ' Disconnect sits in Finally, so it runs after both success and failure.
                ftp.Disconnect()
            End Try
        End Using
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        If MessageBox.Show("Are you sure you want to save the settings?", "Save Settings", System.Windows.Forms.MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
            ' The licence check counts one more than the registered rows, so a licence for 3 users
            ' allows saving with 2 rows (2+1=3) but blocks it at 3 rows (3+1=4).
            If dsMaster.Tables("AcMallKLIA2POSReg").Rows.Count + 1 <= SmartLicenseInfo.Instance.ProductLicenseUserCount Then
                If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.KLIA2)) Then
                    Dim Mall As New MallKLIA
                    With Mall
                        .TenantID = txtTenantID.EditValue
                        .FileExportDirectory = txtFileExportDirectory.EditValue
                        .IsUploadToFtp = chkIsUploadToFtp.EditValue
                        .MallFtpAddress = txtFtpAddress.EditValue
                        .MallFtpPortNo = txtFtpPortNo.EditValue
                        .MallFtpUserName = txtFtpUserName.EditValue
                        .MallFtpPassword = txtFtpPassword.EditValue
                        ' Starts from a Clone of the stored registration table, and grid rows are
                        ' copied into it below.
                        .MallPosReg = SmartClientEmbeddedDB.Instance.MyMallKLIA.MallPosReg.Clone

                        ' Commits pending grid edits before the rows are copied.
                        dsMaster.AcceptChanges()
                        If dsMaster.Tables("AcMallKLIA2POSReg").Rows.Count > 0 Then
                            SmartLib.DBCopyDataTableToDataTableWithColumnExists(dsMaster.Tables(0), .MallPosReg)
                        End If

                        ' Builds the "sent" subfolder path with a single separator, so both
                        ' "C:\Exp\" and "C:\Exp" become "C:\Exp\sent".
                        Dim filepath As String = txtFileExportDirectory.Text
                        Dim filepath2 As String
                        If filepath.EndsWith("\") Then
                            filepath2 = filepath & "sent"
                        Else
                            filepath2 = filepath & "\sent"
                        End If

                        ' A blank export path skips creating both folders.
                        If Not String.IsNullOrWhiteSpace(filepath) AndAlso Not System.IO.Directory.Exists(filepath) Then
                            System.IO.Directory.CreateDirectory(filepath)
                        End If

                        If Not String.IsNullOrWhiteSpace(filepath) AndAlso Not System.IO.Directory.Exists(filepath2) Then
                            System.IO.Directory.CreateDirectory(filepath2)
                        End If

                    End With
                    ' The record is written first and then reloaded, so later reads of MyMallKLIA
                    ' see the saved values.
                    SmartClientEmbeddedDB.Instance.WriteProperty_MallKLIA(Mall)
                    SmartClientEmbeddedDB.Instance.RefreshProperty()
                    MessageBox.Show("Mall information saved.", "Save Mall Information", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                Else
                    MessageBox.Show(String.Format("Format not support for {0}", MallName))
                End If
            Else
                MessageBox.Show("Not Allowed to save mall information ! " + Environment.NewLine + "POS Terminal Setting exceeded maximum number of licensed users !", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub


    Private Sub btnPOSReg_Click(sender As Object, e As EventArgs) Handles btnPOSReg.Click
        ' Doubling "&" keeps an ampersand in the product name from being read as a mnemonic marker
        ' in the dialog text.
        Using frm As New smpsi20120POSRegConnectionDlg(SmartClientEmbeddedDB.Instance.POSProduct.Replace("&", "&&"))
            With frm
                dsMaster.AcceptChanges()
                ' The dialog gets the current registration table, which holds rows that have not
                ' been saved yet.
                .MallPosPreReg = dsMaster.Tables("AcMallKLIA2POSReg")
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    Dim dr As DataRow = dsMaster.Tables("AcMallKLIA2POSReg").NewRow
                    With frm
                        dr("POSDescription") = .Decription
                        dr("POSDatabaseInstance") = .DatabaseInstanceName
                        dr("POSDatabaseName") = .DatabaseName
                        dr("POSDatabaseUserName") = .UserName
                        dr("POSDatabasePassword") = .Password
                        dr("POSDatabaseIsIntegratedSecurity") = .IsIntegratedSecurityYN
                        dr("POSDatabaseConnectionString") = .ConnectionString
                        ' A row is only added when the dialog returns OK, and it starts as
                        ' Connected.
                        dr("Status") = "Connected"
                    End With
                    dsMaster.Tables("AcMallKLIA2POSReg").Rows.Add(dr)

                    With dsMaster.Tables("AcMallKLIA2POSReg")

                        ' Renumbers AcApplicationID as 1..n in row order after every addition, so
                        ' three rows get 1, 2 and 3 whatever their earlier IDs were.
                        Dim count As Integer = 1
                        For Each drow As DataRow In dsMaster.Tables("AcMallKLIA2POSReg").Rows
                            drow("AcApplicationID") = count
                            count = count + 1
                        Next
                    End With

                    dsMaster.AcceptChanges()
                End If
            End With
        End Using
    End Sub

    Private Sub btnRefreshStatus_Click(sender As Object, e As EventArgs) Handles btnRefreshStatus.Click
        ' The button stays disabled while each connection string is checked one by one.
        btnRefreshStatus.Enabled = False
        ' With no registered rows, no check runs and no message is shown.
        If dsMaster.Tables("AcMallKLIA2POSReg").Rows.Count > 0 Then
            For Each drow As DataRow In dsMaster.Tables("AcMallKLIA2POSReg").Rows
                If SmartLib.GetPOSTerminalConnectionStatus(CStr(drow("POSDatabaseConnectionString"))) Then
                    drow("Status") = "Connected"
                Else
                    drow("Status") = "Disconnected"
                End If
            Next
            ' Commits the Status changes so the rows carry no pending edits.
            dsMaster.AcceptChanges()
            MessageBox.Show("Registered POS Terminal Connection Refreshed !", "POS Terminal Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        btnRefreshStatus.Enabled = True
    End Sub

    ''' <summary>
    ''' Every time the grid's row count changes, the dataset's pending changes are committed.
    ''' </summary>
    Private Sub gvMaster_RowCountChanged(sender As Object, e As EventArgs) Handles gvMaster.RowCountChanged
        dsMaster.AcceptChanges()
    End Sub
End Class
