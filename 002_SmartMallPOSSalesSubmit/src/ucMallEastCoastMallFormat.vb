' Edits and saves the export settings for one mall's sales-submission format: tenant ID, export
' folder and FTP upload details. On load the fields are filled from the embedded store's east
' coast mall record. On save a new record is built from the fields, written back, and the store is
' told to refresh. Both paths first compare MallName with the system's east coast mall name and
' only show a message for any other mall, so MallName must be assigned before the control loads.
' Two further handlers pick the export folder and test the FTP login without saving anything.
Imports System.Text
Imports System.IO

Public Class ucMallEastCoastMallFormat

    ''' <summary>
    ''' Has no default value; calling Equals on it in the load and save handlers needs it to be set
    ''' to a non-Nothing name first.
    ''' </summary>
    Private FMallName As String
    Public Property MallName() As String
        Get
            Return FMallName
        End Get
        Set(ByVal value As String)
            FMallName = value
        End Set
    End Property

#Region " Event "
    Private Sub ucMallEastCoastMallFormat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The embedded store is only read at run time, not while the control is shown in the
        ' designer.
        If Not Me.DesignMode Then
            ' Together with the KeyPress handler below, this keeps typed tenant IDs to at most
            ' seven digits.
            txtTenantID.Properties.MaxLength = 7
            If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.EastCoastMall)) Then
                Dim _eastCoastMall As MallEastCoastMall = SmartClientEmbeddedDB.Instance.MyMallEastCoastMall
                With _eastCoastMall
                    txtTenantID.EditValue = .TenantID
                    txtFileExportDirectory.EditValue = .FileExportDirectory

                    ' The stored flag is a string, so the box is ticked only when the stored value
                    ' is exactly "Y".
                    chkIsUploadToFtp.Checked = .IsUploadToFtp.Equals("Y")
                    txtFtpAddress.EditValue = .MallFtpAddress
                    txtFtpPortNo.EditValue = .MallFtpPortNo
                    txtFtpUserName.EditValue = .MallFtpUserName
                    txtFtpPassword.EditValue = .MallFtpPassword

                End With
            Else
                MessageBox.Show(String.Format("Format not support for {0}", MallName))
            End If
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If MessageBox.Show("Are you sure you want to save the settings?", "Save Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            Dim _exportDirectory As String = txtFileExportDirectory.Text
            Dim _exportTranDirectory As String
            ' The upload subfolder is always "sent" under the export folder: "C:\Export\" and
            ' "C:\Export" both give "C:\Export\sent".
            If _exportDirectory.EndsWith("\") Then
                _exportTranDirectory = _exportDirectory & "sent"
            Else
                _exportTranDirectory = _exportDirectory & "\sent"
            End If

            ' When a folder is given, both folders are created before the mall name is checked,
            ' so they exist even when the format is not supported.
            If Not String.IsNullOrEmpty(_exportDirectory) Then
                If Not Directory.Exists(_exportDirectory) Then
                    Directory.CreateDirectory(_exportDirectory)
                End If

                If Not Directory.Exists(_exportTranDirectory) Then
                    Directory.CreateDirectory(_exportTranDirectory)
                End If
            End If

            If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.EastCoastMall)) Then
                Dim _myMallEastCoastMall As New MallEastCoastMall
                With _myMallEastCoastMall
                    .TenantID = txtTenantID.EditValue
                    .FileExportDirectory = txtFileExportDirectory.EditValue
                    .IsUploadToFtp = chkIsUploadToFtp.EditValue
                    .MallFtpAddress = txtFtpAddress.EditValue
                    .MallFtpPortNo = txtFtpPortNo.EditValue
                    .MallFtpUserName = txtFtpUserName.EditValue
                    .MallFtpPassword = txtFtpPassword.EditValue
                End With
                ' A freshly built record replaces the stored one rather than editing the loaded
                ' instance.
                SmartClientEmbeddedDB.Instance.WriteProperty_MallEastCoastMall(_myMallEastCoastMall)
            Else
                MessageBox.Show(String.Format("Format not support for {0}", MallName))
                ' Returning here skips the refresh and the success message, so they only follow a
                ' real write.
                Return
            End If
            ' Refreshing after the write lets later reads of the store see the saved values.
            SmartClientEmbeddedDB.Instance.RefreshProperty()
            MessageBox.Show("Mall information saved.", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub txtFileExportDirectory_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFileExportDirectory.ButtonClick
        Using _folderBrower As New FolderBrowserDialog
            _folderBrower.Description = "Select the Folder"
            _folderBrower.RootFolder = Environment.SpecialFolder.MyComputer
            If _folderBrower.ShowDialog = Windows.Forms.DialogResult.OK Then
                txtFileExportDirectory.Text = _folderBrower.SelectedPath
            End If
        End Using
    End Sub

    Private Sub btnTestPOSConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestPOSConnection.Click
        Using _ftp As New Atp.Net.Ftp
            Try
                _ftp.Encoding = Encoding.Default
                ' A blank or non-numeric port makes Convert.ToInt32 throw before any connection is
                ' tried, and that error is reported by the Catch below like a failed login.
                _ftp.Connect(txtFtpAddress.Text, Convert.ToInt32(txtFtpPortNo.Text))
                _ftp.Authenticate(txtFtpUserName.Text, txtFtpPassword.Text)
                MessageBox.Show("Connected to Ftp server successfully.", "Test Ftp Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show("Unable to connect Ftp server." & vbNewLine & ex.Message, "Test Ftp Connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Runs whether or not Connect or Authenticate succeeded, so the test never leaves
                ' a session open.
                _ftp.Disconnect()
            End Try
        End Using
    End Sub

    Private Sub txtTenantID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTenantID.KeyPress
        ' Swallowing every key that is neither a digit nor a control key still lets Backspace and
        ' similar editing keys through.
        If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
#End Region

End Class
