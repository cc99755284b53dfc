' A WinForms user control that edits one mall's export settings: tenant ID, export folder and FTP
' upload details. On load, it fills its editors from the embedded settings store, but only when
' MallName matches the West Coast Plaza name. On save, it makes sure the export folder exists,
' builds a new settings object from the editors, writes it to the store and refreshes the store.
' MallName must be set before the control loads, because both handlers call Equals on it. A
' separate button opens an FTP session with the entered details to test them.
Imports DevExpress.XtraEditors

Imports Atp.Net
Imports SmartMallPOSSalesSubmit.SmartUserSystemSetting
Public Class ucMallWestCoastPlazaFormat

    Private FMallName As String
    Public Property MallName As String
        Get
            Return FMallName
        End Get
        Set(ByVal value As String)
            FMallName = value
        End Set
    End Property

    Private Sub ucMallWestCoastPlazaFormat_Load(ByVal sender As System.Object, _
                                                ByVal e As System.EventArgs) _
                                                Handles MyBase.Load

        ' Skips the settings store while the control is hosted in the designer, so only a running
        ' form reads the embedded database singleton.
        If Not Me.DesignMode Then
            If MallName.Equals(GetSystemMallName(SystemMallName.WestCoastPlaza)) Then
                ' Limits what the user can type in the tenant ID editor to 14 characters.
                Me.txtTenantID.Properties.MaxLength = 14
                With (SmartClientEmbeddedDB.Instance.MyMallWestCoastPlaza)

                    Me.txtTenantID.EditValue = .TenantID
                    Me.txtFileExportDirectory.EditValue = .FileExportDirectory
                    ' The flag is stored as text, so only an exact "Y" ticks the box; "y", "N" or
                    ' anything else leaves it unchecked.
                    Me.chkIsUploadToFtp.Checked = .IsUploadToFtp.Equals("Y")
                    Me.txtFtpAddress.EditValue = .MallFtpAddress
                    Me.txtFtpPortNo.EditValue = .MallFtpPortNo
                    Me.txtFtpUserName.EditValue = .MallFtpUserName
                    Me.txtFtpPassword.EditValue = .MallFtpPassword
                End With

            Else
                MessageBox.Show(String.Format("Format not support for {0}", MallName))
            End If
        End If

    End Sub


    Private Sub btnSave_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles btnSave.Click

        ' Choosing No returns without touching the folder or the store.
        If MessageBox.Show("Are you sure you want to save the settings?", "Save Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

            Dim fileExportToDirectory As String = Me.txtFileExportDirectory.Text
            ' An empty or invalid path is reported here, and the settings are not saved. The
            ' folder is created before the mall check, even for an unsupported mall.
            Try
                If Not System.IO.Directory.Exists(fileExportToDirectory) Then
                    System.IO.Directory.CreateDirectory(fileExportToDirectory)
                End If
            Catch ex As Exception
                MessageBox.Show("Unable to create the export directory." & vbCrLf & ex.Message, "Save Settings", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End Try

            ' The check is repeated here because the folder step above has already run, whatever
            ' the mall name.
            If Me.MallName.Equals(GetSystemMallName(SystemMallName.WestCoastPlaza)) Then
                Dim data As New MallWestCoastPlaza
                With data
                    .TenantID = Me.txtTenantID.EditValue
                    .FileExportDirectory = Me.txtFileExportDirectory.EditValue
                    .IsUploadToFtp = Me.chkIsUploadToFtp.EditValue
                    .MallFtpAddress = Me.txtFtpAddress.EditValue
                    .MallFtpPortNo = Me.txtFtpPortNo.EditValue
                    .MallFtpUserName = Me.txtFtpUserName.EditValue
                    .MallFtpPassword = Me.txtFtpPassword.EditValue

                End With
                SmartClientEmbeddedDB.Instance.WriteProperty_MallWestCoastPlaza(data)
            Else
                ' Exit Sub also skips the refresh and the success message, so nothing is written
                ' for an unsupported mall.
                MessageBox.Show(String.Format("Format not support for {0}", Me.MallName))
                Exit Sub
            End If

            ' Reached only after WriteProperty_MallWestCoastPlaza, so the store is reloaded right
            ' after the new values are written.
            SmartClientEmbeddedDB.Instance.RefreshProperty()
            MessageBox.Show("Mall information saved.", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub txtFileExportDirectory_ButtonClick(ByVal sender As System.Object, _
                                                   ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) _
                                                   Handles txtFileExportDirectory.ButtonClick

        Using fileExportToDirectory As New FolderBrowserDialog
            fileExportToDirectory.Description = "Select the Folder"
            ' Rooting at My Computer lets the user browse every drive instead of only the desktop
            ' tree.
            fileExportToDirectory.RootFolder = Environment.SpecialFolder.MyComputer
            If fileExportToDirectory.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.txtFileExportDirectory.Text = fileExportToDirectory.SelectedPath
            End If
        End Using

    End Sub

    Private Sub btnTestPOSConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestPOSConnection.Click

        Using ftp As New Atp.Net.Ftp
            Try
                ' Uses the system's default encoding for the FTP session.
                ftp.Encoding = System.Text.Encoding.Default

                ' An empty or non-numeric port makes Convert.ToInt32 throw before any connection
                ' is tried; the Catch below reports it like any connection failure.
                ftp.Connect(Me.txtFtpAddress.Text, Convert.ToInt32(Me.txtFtpPortNo.Text))
                ftp.Authenticate(Me.txtFtpUserName.Text, Me.txtFtpPassword.Text)

                MessageBox.Show("Connected to Ftp server successfully.", "Test Ftp Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show("Unable to connect Ftp server." & vbCrLf & ex.Message, "Test Ftp Connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Runs on both success and failure, so a session is closed even when
                ' authentication fails, before Using disposes the object.
                ftp.Disconnect()
            End Try
        End Using

    End Sub

End Class
