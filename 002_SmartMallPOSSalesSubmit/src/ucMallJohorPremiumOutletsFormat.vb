' Loads the Johor Premium Outlets export settings from the embedded database singleton into the
' editors when the control loads, and writes them back as a new MallJPO when Save is confirmed.
' Both steps act only when MallName matches the Johor Premium Outlets system mall name, so
' MallName must be set before the control loads. A button fills the export directory from a folder
' picker, and another tries the entered SFTP details without saving them.
Imports ComponentPro
Imports ComponentPro.Net
Public Class ucMallJohorPremiumOutletsFormat

    Private FMallName As String

    Public Property MallName As String
        Get
            Return FMallName
        End Get
        Set(ByVal value As String)
            FMallName = value
        End Set
    End Property

    Private Sub ucMallJohorPremiumOutletsFormat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            ' The load happens only at runtime; in the designer the editors stay empty. Any other
            ' mall name gets a message and no values.
            If (Me.MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.JohorPremiumOutlets))) Then
                With SmartClientEmbeddedDB.Instance.MyMallJPO
                    Me.txtTenantID.EditValue = .TenantID
                    Me.txtFileExportDirectory.EditValue = .FileExportDirectory
                    ' The stored flag is a string, and the box is ticked only for exactly "Y".
                    Me.chkIsUploadToFtp.Checked = .IsUploadToFtp.Equals("Y")
                    Me.txtFtpAddress.EditValue = .MallFtpAddress
                    Me.txtFtpPortNo.EditValue = .MallFtpPortNo
                    Me.txtFtpUserName.EditValue = .MallFtpUserName
                    Me.txtFtpPassword.EditValue = .MallFtpPassword
                    Me.txtFtpRemotePath.EditValue = .MallFtpRemotePath
                End With
            Else
                MessageBox.Show(String.Format("Format not support for {0}", Me.MallName))
            End If

        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If MessageBox.Show("Are you sure you want to save the settings?", "Save Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            'Directory Check
            Dim _fileExportDirectory As String = Me.txtFileExportDirectory.Text
            ' CreateDirectory also creates missing parent folders. An empty path is left alone.
            If Not String.IsNullOrWhiteSpace(_fileExportDirectory) AndAlso Not IO.Directory.Exists(_fileExportDirectory) Then
                IO.Directory.CreateDirectory(_fileExportDirectory)
            End If

            If (Me.MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.JohorPremiumOutlets))) Then
                ' A fresh object is filled from every editor, so the write replaces all eight
                ' settings at once, not just the ones that changed.
                Dim JohorPremiumOutletsMall As New MallJPO

                With JohorPremiumOutletsMall
                    .TenantID = CType(Me.txtTenantID.EditValue, String)
                    .FileExportDirectory = CType(Me.txtFileExportDirectory.EditValue, String)
                    .IsUploadToFtp = CType(Me.chkIsUploadToFtp.EditValue, String)
                    .MallFtpAddress = CType(Me.txtFtpAddress.EditValue, String)
                    .MallFtpPortNo = CType(Me.txtFtpPortNo.EditValue, String)
                    .MallFtpUserName = CType(Me.txtFtpUserName.EditValue, String)
                    .MallFtpPassword = CType(Me.txtFtpPassword.EditValue, String)
                    .MallFtpRemotePath = CType(Me.txtFtpRemotePath.EditValue, String)
                End With
                SmartClientEmbeddedDB.Instance.WriteProperty_MallJPO(JohorPremiumOutletsMall)
            Else
                MessageBox.Show(String.Format("Format not support for {0}", Me.MallName))
                ' Leaving here skips the refresh and the success message, so nothing suggests a
                ' save took place.
                Exit Sub
            End If


            ' This is reached only after WriteProperty_MallJPO has run.
            SmartClientEmbeddedDB.Instance.RefreshProperty()

            MessageBox.Show("Mall information saved.", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub

    Private Sub txtFileExportDirectory_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFileExportDirectory.ButtonClick
        Using folderBrowserDialog1 As FolderBrowserDialog = New FolderBrowserDialog()
            folderBrowserDialog1.Description = "Select the Folder"
            ' Rooting the tree at My Computer lets the user browse any drive.
            folderBrowserDialog1.RootFolder = Environment.SpecialFolder.MyComputer
            If folderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' Setting Text here is what Save later reads back through EditValue.
                txtFileExportDirectory.Text = folderBrowserDialog1.SelectedPath
            End If
        End Using
    End Sub

    Private Sub btnTestMallServerConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestMallServerConnection.Click
        Using _sftp As New ComponentPro.Net.Sftp
            Try
                _sftp.Encoding = System.Text.Encoding.[Default]
                ' A blank or non-numeric port makes Convert.ToInt32 throw, and the Catch reports
                ' it as a failed connection.
                _sftp.Connect(txtFtpAddress.Text, Convert.ToInt32(txtFtpPortNo.Text))
                _sftp.Authenticate(txtFtpUserName.Text, txtFtpPassword.Text)

                ' A blank remote path skips the directory check, so the test then checks only
                ' connection and login.
                If Trim(txtFtpRemotePath.Text) <> "" Then
                    If Not (_sftp.DirectoryExists(Trim(txtFtpRemotePath.Text))) Then
                        MessageBox.Show("Invalid Remote Path!", "Remote Path Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' Exit Try skips the success message, but Finally still runs Disconnect.
                        Exit Try
                    End If
                End If

                MessageBox.Show("Connected to SFtp server successfully.", "Test SFtp Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                MessageBox.Show("Unable to connect SFtp server." + vbNewLine + ex.Message, "Test SFtp Connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Disconnect runs on every path, including failure and the bad-path exit.
                _sftp.Disconnect()
            End Try
        End Using
    End Sub

End Class
