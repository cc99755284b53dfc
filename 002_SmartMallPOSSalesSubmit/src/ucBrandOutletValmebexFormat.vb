''' <summary>
''' A settings panel for one brand outlet's file export and SFTP upload settings, which loads,
''' edits, checks and saves them. On load, if BrandOutletName matches the supported outlet name, it
''' caps field lengths and fills the editors from the record held by the embedded database;
''' otherwise it only shows a message. Save asks for confirmation, makes sure the export folder and
''' its "sent" subfolder exist, copies the editors into a new record, writes it and then calls a
''' refresh. A test button tries a live SFTP login with the typed values and saves nothing.
''' BrandOutletName must be assigned before the control loads, because load and save both compare
''' it.
''' </summary>
Public Class ucBrandOutletValmebexFormat

    Private FBrandOutletName As String
    Public Property BrandOutletName() As String
        Get
            Return FBrandOutletName
        End Get
        Set(ByVal value As String)
            FBrandOutletName = value
        End Set
    End Property

    Private Sub ucBrandOutletValmebex_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The design-time guard keeps the designer from reading BrandOutletName or the embedded
        ' database, which are only available when the program runs.
        If Not Me.DesignMode Then

            If BrandOutletName.Equals(SmartUserSystemSetting.GetSystemBrandOutletName(SmartUserSystemSetting.SystemBrandOutletName.Valmebex)) Then
                'Valmebex
                txtSoldToID.Properties.MaxLength = 20
                txtShipToID.Properties.MaxLength = 20
                ' The 13-character cap on both ILN fields works with the digits-only KeyPress
                ' handler below.
                txtTradingPartnerILN.Properties.MaxLength = 13
                txtValmebexILN.Properties.MaxLength = 13

                With SmartClientEmbeddedDB.Instance.MyBrandOutletValmebex
                    txtSoldToID.EditValue = .SoldToID
                    txtShipToID.EditValue = .ShipToID
                    txtTradingPartnerILN.EditValue = .TradingPartnerILN
                    txtValmebexILN.EditValue = .ValmebexILN
                    txtFileExportDirectory.EditValue = .FileExportDirectory
                    ' The stored flag is a string, and only "Y" ticks the box.
                    chkIsUploadToSFtp.Checked = .IsUploadToSFtp.Equals("Y")
                    txtSFtpAddress.EditValue = .BrandOutletSFtpAddress
                    txtSFtpPortNo.EditValue = .BrandOutletSFtpPortNo
                    txtSFtpUserName.EditValue = .BrandOutletSFtpUserName
                    txtSFtpPassword.EditValue = .BrandOutletSFtpPassword
                    txtSFtpRemotePath.EditValue = .BrandOutletSFtpRemotePath
                End With

            Else
                MessageBox.Show(String.Format("Format not support for {0}", BrandOutletName))
            End If

        End If
    End Sub

    Private Sub txtFileExportDirectory_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFileExportDirectory.ButtonClick
        Using dlg As New FolderBrowserDialog
            dlg.Description = "Select the Folder"
            ' Browsing starts at My Computer, so the user can pick a folder on any drive.
            dlg.RootFolder = System.Environment.SpecialFolder.MyComputer
            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                txtFileExportDirectory.Text = dlg.SelectedPath
            End If
        End Using
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If MessageBox.Show("Are you sure you want to save the settings?", _
                           "Save Settings", MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

            'checking and validation
            Dim sExportDir As String = txtFileExportDirectory.Text
            ' The backslash check builds the subfolder path correctly either way: "C:\Out" and
            ' "C:\Out\" both give "C:\Out\sent".
            Dim sSentDir As String = If(sExportDir.EndsWith("\"), sExportDir & "sent", sExportDir & "\sent")

            Try
                ' Both folders are created before anything is written. If either one fails, the
                ' handler exits and the stored settings stay unchanged.
                If Not System.IO.Directory.Exists(sExportDir) Then System.IO.Directory.CreateDirectory(sExportDir)
                If Not System.IO.Directory.Exists(sSentDir) Then System.IO.Directory.CreateDirectory(sSentDir)
            Catch ex As Exception
                MessageBox.Show("Unable to create the file export directory." & ControlChars.CrLf & ex.Message, "Save Settings", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            If BrandOutletName.Equals(SmartUserSystemSetting.GetSystemBrandOutletName(SmartUserSystemSetting.SystemBrandOutletName.Valmebex)) Then
                ' A new record is built from every editor, so saving replaces the stored values as
                ' a whole and does not merge with them.
                Dim oValmebex As New BrandOutletValmebex
                With oValmebex
                    .SoldToID = txtSoldToID.EditValue
                    .ShipToID = txtShipToID.EditValue
                    .TradingPartnerILN = txtTradingPartnerILN.EditValue
                    .ValmebexILN = txtValmebexILN.EditValue
                    .FileExportDirectory = txtFileExportDirectory.EditValue
                    .IsUploadToSFtp = chkIsUploadToSFtp.EditValue
                    .BrandOutletSFtpAddress = txtSFtpAddress.EditValue
                    .BrandOutletSFtpPortNo = txtSFtpPortNo.EditValue
                    .BrandOutletSFtpUserName = txtSFtpUserName.EditValue
                    .BrandOutletSFtpPassword = txtSFtpPassword.EditValue
                    .BrandOutletSFtpRemotePath = txtSFtpRemotePath.EditValue
                End With
                SmartClientEmbeddedDB.Instance.WriteProperty_BrandOutletValmebex(oValmebex)

            Else
                MessageBox.Show(String.Format("Format not support for {0}", BrandOutletName))
                ' This early exit also skips the refresh and the success message.
                Exit Sub
            End If

            ' The refresh is reached only after the supported-name branch has written the record.
            SmartClientEmbeddedDB.Instance.RefreshProperty()

            MessageBox.Show("Brand Outlet information saved.", "Save Brand Outlet Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub txtTradingPartnerILN_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValmebexILN.KeyPress, txtTradingPartnerILN.KeyPress
        ' Control characters pass through, so Backspace still works, while letters and punctuation
        ' are dropped before they reach the ILN box.
        If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub btnTestSFtpConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestSFtpConnection.Click
        Using sftpClient As New ComponentPro.Net.Sftp
            Try
                ' The platform's default ANSI encoding is used for names sent over the SFTP
                ' session.
                sftpClient.Encoding = System.Text.Encoding.Default

                ' A non-numeric or empty port makes Convert.ToInt32 throw, and the Catch block
                ' reports it as a connection failure.
                sftpClient.Connect(txtSFtpAddress.Text, Convert.ToInt32(txtSFtpPortNo.Text))
                sftpClient.Authenticate(txtSFtpUserName.Text, txtSFtpPassword.Text)

                ' The remote path is checked only when it is not blank after trimming, so a blank
                ' path counts as success once login works.
                If Trim(txtSFtpRemotePath.Text) <> "" Then
                    If Not sftpClient.DirectoryExists(Trim(txtSFtpRemotePath.Text)) Then
                        MessageBox.Show("Invalid Remote Path!", "Remote Path Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' Exit Try skips the success message, but the Finally block still
                        ' disconnects.
                        Exit Try
                    End If
                End If

                MessageBox.Show("Connected to SFtp server successfully.", "Test SFtp Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show("Unable to connect SFtp server." & ControlChars.CrLf & ex.Message, "Test SFtp Connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                sftpClient.Disconnect()
            End Try
        End Using
    End Sub
End Class
