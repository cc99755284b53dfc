' A user control for viewing, editing and saving the Atria Shopping Gallery mall settings: tenant
' ID, export folder and FTP upload details. On load it copies the stored record from
' SmartClientEmbeddedDB.Instance into the editors. Save builds a new record from those editors,
' writes it back and calls RefreshProperty. The FTP test button connects with whatever is typed,
' not with the stored values. MallName must be assigned before the control loads, because both
' Load and Save call MallName.Equals on it.
Imports DevExpress.XtraEditors


Public Class ucMallAtriaShoppingGalleryFormat

    ''' <summary>
    ''' Backs MallName. Its value is compared with the configured Atria system mall name to decide
    ''' whether this control handles the format.
    ''' </summary>
    Private FMallName As String

    Property MallName() As String
        Get
            Return FMallName
        End Get
        Set(ByVal value As String)
            FMallName = value
        End Set
    End Property


    Private Sub ucMallAtriaShoppingGalleryFormat_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The embedded DB is only read at run time, so opening the control in the designer does
        ' not touch it.
        If DesignMode = False Then
            If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.AtriaShoppingGallery)) Then
                Dim _atriaShoppingGallery As MallAtriaShoppingGallery = SmartClientEmbeddedDB.Instance.MyMallAtriaShoppingGallery
                Me.txtTenantID.EditValue = _atriaShoppingGallery.TenantID
                Me.txtFileExportDirectory.EditValue = _atriaShoppingGallery.FileExportDirectory
                ' The flag is stored as text, and only an exact "Y" ticks the box. Any other
                ' value, including "y", leaves it unticked.
                Me.chkIsUploadToFtp.Checked = _atriaShoppingGallery.IsUploadToFtp.Equals("Y")
                Me.txtFtpAddress.EditValue = _atriaShoppingGallery.MallFtpAddress
                Me.txtFtpPortNo.EditValue = _atriaShoppingGallery.MallFtpPortNo
                Me.txtFtpUserName.EditValue = _atriaShoppingGallery.MallFtpUserName
                Me.txtFtpPassword.EditValue = _atriaShoppingGallery.MallFtpPassword

                _atriaShoppingGallery = Nothing
            Else
                MessageBox.Show(String.Format("Format not support for {0}", MallName))
            End If
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If MessageBox.Show("Are you sure you want to save the settings?", "Save Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            Dim _FileExportDirectory As String = Me.txtFileExportDirectory.Text
            Dim _SentFileDirectory As String
            ' Adds the "sent" subfolder without doubling the separator. Both "C:\Export\" and
            ' "C:\Export" give "C:\Export\sent".
            If _FileExportDirectory.EndsWith("\") Then
                _SentFileDirectory = _FileExportDirectory & "sent"
            Else
                _SentFileDirectory = _FileExportDirectory & "\sent"
            End If

            ' An empty folder is left alone. Both folders are created even when the mall format
            ' is not supported.
            If Not String.IsNullOrWhiteSpace(_FileExportDirectory) AndAlso IO.Directory.Exists(_FileExportDirectory) = False Then
                IO.Directory.CreateDirectory(_FileExportDirectory)
            End If

            If Not String.IsNullOrWhiteSpace(_FileExportDirectory) AndAlso IO.Directory.Exists(_SentFileDirectory) = False Then
                IO.Directory.CreateDirectory(_SentFileDirectory)
            End If

            If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.AtriaShoppingGallery)) Then
                Dim _atriaShoppingGallery As New MallAtriaShoppingGallery
                With _atriaShoppingGallery
                    .TenantID = Me.txtTenantID.EditValue
                    .FileExportDirectory = Me.txtFileExportDirectory.EditValue
                    .IsUploadToFtp = Me.chkIsUploadToFtp.EditValue
                    .MallFtpAddress = Me.txtFtpAddress.EditValue
                    .MallFtpPortNo = Me.txtFtpPortNo.EditValue
                    .MallFtpUserName = Me.txtFtpUserName.EditValue
                    .MallFtpPassword = Me.txtFtpPassword.EditValue
                End With

                ' The record is written only for the Atria mall name. The other branch exits
                ' before any refresh or success message.
                SmartClientEmbeddedDB.Instance.WriteProperty_MallAtriaShoppingGallery(_atriaShoppingGallery)

            Else
                MessageBox.Show(String.Format("Format not support for {0}", MallName))
                Exit Sub
            End If

            ' Runs after the write, so properties refreshed from the embedded DB can include the
            ' values just saved.
            SmartClientEmbeddedDB.Instance.RefreshProperty()

            MessageBox.Show("Mall information saved.", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub txtFileExportDirectory_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFileExportDirectory.ButtonClick
        ' The dialog starts at My Computer. Cancelling leaves the current path unchanged, and
        ' Using disposes the dialog either way.
        Using _ExportDirectory As New System.Windows.Forms.FolderBrowserDialog
            _ExportDirectory.Description = "Select the Folder"
            _ExportDirectory.RootFolder = System.Environment.SpecialFolder.MyComputer

            If _ExportDirectory.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Me.txtFileExportDirectory.Text = _ExportDirectory.SelectedPath
            End If
        End Using
    End Sub

    Private Sub btnTestPOSConnection_Click(sender As Object, e As EventArgs) Handles btnTestPOSConnection.Click
        ' Tests the values currently typed in the editors, so settings can be checked before they
        ' are saved.
        Using Ftp As New Atp.Net.Ftp
            Try
                Ftp.Encoding = System.Text.Encoding.Default
                ' A blank or non-numeric port makes Convert.ToInt32 throw. The Catch below reports
                ' that error like any connection failure.
                Ftp.Connect(Me.txtFtpAddress.Text, Convert.ToInt32(Me.txtFtpPortNo.Text))
                Ftp.Authenticate(Me.txtFtpUserName.Text, Me.txtFtpPassword.Text)

                MessageBox.Show("Connected to Ftp server successfully.", "Test Ftp Connection", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)

            Catch ex As Exception
                MessageBox.Show("Unable to connect Ftp server." & vbCrLf & ex.Message, "Test Ftp Connection", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            Finally
                ' Disconnect runs on success and on failure, before Using disposes the Ftp object.
                Ftp.Disconnect()
            End Try
        End Using
    End Sub

End Class
