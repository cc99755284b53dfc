' A settings panel that shows and stores one mall's sales export and FTP settings, picking one of
' five record types by comparing MallName with the system mall names. Load copies the stored
' record from SmartClientEmbeddedDB.Instance into the editors. Save confirms, makes sure the
' export folder exists, builds a new record of the matching type from the editors, writes it and
' then calls RefreshProperty. MallName must be set before the control loads, because both handlers
' call Equals on it and a Nothing value throws there. The folder button and the FTP test work only
' on what is typed and store nothing.
Imports DevExpress.XtraEditors.Controls
Imports System.Windows.Forms
Imports System.IO


Public Class ucMallGHLFormat
    'set from outside
    Private FMallName As String
    Public Property MallName() As String
        Get
            Return FMallName
        End Get
        Set(ByVal value As String)
            FMallName = value
        End Set
    End Property

    Private Sub ucMallGHLFormat_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Skips loading inside the designer, so the form can be drawn without MallName set and
        ' without reading stored settings.
        If Me.DesignMode = True Then
            Exit Sub
        End If

        ' The five branches differ only in the record type and the database property they read. A
        ' new mall needs a branch here and a matching one in btnSave_Click, or it falls through to
        ' the unsupported message.
        If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.QueensBayMall)) = True Then
            Dim MySetting As MallQueensBayMall = SmartClientEmbeddedDB.Instance.MyMallQueensBayMall
            txtTenantID.EditValue = MySetting.TenantID
            txtFileExportDirectory.EditValue = MySetting.FileExportDirectory
            ' The flag is stored as text, and only an exact "Y" ticks the box. Values such as "y",
            ' "N" or an empty string all leave it unchecked.
            chkIsUploadToFtp.Checked = MySetting.IsUploadToFtp.Equals("Y")
            txtFtpAddress.EditValue = MySetting.MallFtpAddress
            txtFtpPortNo.EditValue = MySetting.MallFtpPortNo
            txtFtpUserName.EditValue = MySetting.MallFtpUserName
            txtFtpPassword.EditValue = MySetting.MallFtpPassword
            MySetting = Nothing
        ElseIf MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.GurneyPlaza)) = True Then
            Dim MySetting As MallGurneyPlaza = SmartClientEmbeddedDB.Instance.MyMallGurneyPlaza
            txtTenantID.EditValue = MySetting.TenantID
            txtFileExportDirectory.EditValue = MySetting.FileExportDirectory
            chkIsUploadToFtp.Checked = MySetting.IsUploadToFtp.Equals("Y")
            txtFtpAddress.EditValue = MySetting.MallFtpAddress
            txtFtpPortNo.EditValue = MySetting.MallFtpPortNo
            txtFtpUserName.EditValue = MySetting.MallFtpUserName
            txtFtpPassword.EditValue = MySetting.MallFtpPassword
            MySetting = Nothing
        ElseIf MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.TheMines)) = True Then
            Dim MySetting As MallTheMines = SmartClientEmbeddedDB.Instance.MyMallTheMines
            txtTenantID.EditValue = MySetting.TenantID
            txtFileExportDirectory.EditValue = MySetting.FileExportDirectory
            chkIsUploadToFtp.Checked = MySetting.IsUploadToFtp.Equals("Y")
            txtFtpAddress.EditValue = MySetting.MallFtpAddress
            txtFtpPortNo.EditValue = MySetting.MallFtpPortNo
            txtFtpUserName.EditValue = MySetting.MallFtpUserName
            txtFtpPassword.EditValue = MySetting.MallFtpPassword
            MySetting = Nothing
        ElseIf MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.SungeiWangPlaza)) = True Then
            Dim MySetting As MallSungeiWangPlaza = SmartClientEmbeddedDB.Instance.MyMallSungeiWangPlaza
            txtTenantID.EditValue = MySetting.TenantID
            txtFileExportDirectory.EditValue = MySetting.FileExportDirectory
            chkIsUploadToFtp.Checked = MySetting.IsUploadToFtp.Equals("Y")
            txtFtpAddress.EditValue = MySetting.MallFtpAddress
            txtFtpPortNo.EditValue = MySetting.MallFtpPortNo
            txtFtpUserName.EditValue = MySetting.MallFtpUserName
            txtFtpPassword.EditValue = MySetting.MallFtpPassword
            MySetting = Nothing
        ElseIf MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.JohorPremiumOutlets)) = True Then
            Dim MySetting As MallJPO = SmartClientEmbeddedDB.Instance.MyMallJPO
            txtTenantID.EditValue = MySetting.TenantID
            txtFileExportDirectory.EditValue = MySetting.FileExportDirectory
            chkIsUploadToFtp.Checked = MySetting.IsUploadToFtp.Equals("Y")
            txtFtpAddress.EditValue = MySetting.MallFtpAddress
            txtFtpPortNo.EditValue = MySetting.MallFtpPortNo
            txtFtpUserName.EditValue = MySetting.MallFtpUserName
            txtFtpPassword.EditValue = MySetting.MallFtpPassword
            MySetting = Nothing
        Else
            ' For an unsupported mall the editors keep their designer defaults. Save will still
            ' refuse this mall later, after possibly creating the folder.
            MessageBox.Show(String.Format("Format not support for {0}", MallName))
        End If

    End Sub

    ''' <summary>
    ''' Answering No to the confirmation leaves both the disk and the stored settings unchanged.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        If MessageBox.Show("Are you sure you want to save the settings?", "Save Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
            ' The folder is created before the mall is checked, so it is created even when the
            ' mall is unsupported. If the folder cannot be created (for example an empty path), the
            ' error is shown and then nothing is saved.
            Dim DirectoryName As String = txtFileExportDirectory.Text
            If System.IO.Directory.Exists(DirectoryName) = False Then
                Try
                    System.IO.Directory.CreateDirectory(DirectoryName)
                Catch Ex As Exception
                    MessageBox.Show("Unable to create the export folder." & vbCrLf & Ex.Message, "Save Settings", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End Try
            End If

            If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.QueensBayMall)) = True Then
                ' A fresh record is filled entirely from the editors, so every field is
                ' overwritten on save. Nothing from the earlier stored record carries over.
                Dim MySetting As New MallQueensBayMall()
                With MySetting
                    .TenantID = txtTenantID.EditValue
                    .FileExportDirectory = txtFileExportDirectory.EditValue
                    ' EditValue is saved here rather than Checked. Load ticks the box only for
                    ' "Y", so the check editor's checked value must come out as "Y" for the flag
                    ' to survive a reload.
                    .IsUploadToFtp = chkIsUploadToFtp.EditValue
                    .MallFtpAddress = txtFtpAddress.EditValue
                    .MallFtpPortNo = txtFtpPortNo.EditValue
                    .MallFtpUserName = txtFtpUserName.EditValue
                    .MallFtpPassword = txtFtpPassword.EditValue
                End With
                ' Only the record for this mall is written. The other malls' stored records are
                ' not touched by this call.
                SmartClientEmbeddedDB.Instance.WriteProperty_MallQueensBayMall(MySetting)
            ElseIf MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.GurneyPlaza)) = True Then
                Dim MySetting As New MallGurneyPlaza()
                With MySetting
                    .TenantID = txtTenantID.EditValue
                    .FileExportDirectory = txtFileExportDirectory.EditValue
                    .IsUploadToFtp = chkIsUploadToFtp.EditValue
                    .MallFtpAddress = txtFtpAddress.EditValue
                    .MallFtpPortNo = txtFtpPortNo.EditValue
                    .MallFtpUserName = txtFtpUserName.EditValue
                    .MallFtpPassword = txtFtpPassword.EditValue
                End With
                SmartClientEmbeddedDB.Instance.WriteProperty_MallGurneyPlaza(MySetting)
            ElseIf MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.TheMines)) = True Then
                Dim MySetting As New MallTheMines()
                With MySetting
                    .TenantID = txtTenantID.EditValue
                    .FileExportDirectory = txtFileExportDirectory.EditValue
                    .IsUploadToFtp = chkIsUploadToFtp.EditValue
                    .MallFtpAddress = txtFtpAddress.EditValue
                    .MallFtpPortNo = txtFtpPortNo.EditValue
                    .MallFtpUserName = txtFtpUserName.EditValue
                    .MallFtpPassword = txtFtpPassword.EditValue
                End With
                SmartClientEmbeddedDB.Instance.WriteProperty_MallTheMines(MySetting)
            ElseIf MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.SungeiWangPlaza)) = True Then
                Dim MySetting As New MallSungeiWangPlaza()
                With MySetting
                    .TenantID = txtTenantID.EditValue
                    .FileExportDirectory = txtFileExportDirectory.EditValue
                    .IsUploadToFtp = chkIsUploadToFtp.EditValue
                    .MallFtpAddress = txtFtpAddress.EditValue
                    .MallFtpPortNo = txtFtpPortNo.EditValue
                    .MallFtpUserName = txtFtpUserName.EditValue
                    .MallFtpPassword = txtFtpPassword.EditValue
                End With
                SmartClientEmbeddedDB.Instance.WriteProperty_MallSungeiWangPlaza(MySetting)
            ElseIf MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.JohorPremiumOutlets)) = True Then
                Dim MySetting As New MallJPO()
                With MySetting
                    .TenantID = txtTenantID.EditValue
                    .FileExportDirectory = txtFileExportDirectory.EditValue
                    .IsUploadToFtp = chkIsUploadToFtp.EditValue
                    .MallFtpAddress = txtFtpAddress.EditValue
                    .MallFtpPortNo = txtFtpPortNo.EditValue
                    .MallFtpUserName = txtFtpUserName.EditValue
                    .MallFtpPassword = txtFtpPassword.EditValue
                End With
                SmartClientEmbeddedDB.Instance.WriteProperty_MallJPO(MySetting)
            Else
                ' Exiting here skips both RefreshProperty and the success message, so nothing is
                ' stored for an unsupported mall.
                MessageBox.Show(String.Format("Format not support for {0}", MallName))
                Exit Sub
            End If
            ' Runs only after one of the five write calls has succeeded, so the embedded
            ' database's properties are re-read after a real write.
            SmartClientEmbeddedDB.Instance.RefreshProperty()
            MessageBox.Show("Mall information saved.", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Fills the export path from a folder picker rooted at My Computer. Cancelling leaves the text
    ''' as it was, and the new path is stored only when Save is pressed.
    ''' </summary>
    Private Sub txtFileExportDirectory_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFileExportDirectory.ButtonClick
        Using FolderBrowserDialog1 As New FolderBrowserDialog
            With FolderBrowserDialog1
                .Description = "Select the Folder"
                .RootFolder = Environment.SpecialFolder.MyComputer
                If .ShowDialog = DialogResult.OK Then
                    txtFileExportDirectory.Text = .SelectedPath
                End If
            End With
        End Using

    End Sub

    ''' <summary>
    ''' Tests the values currently typed in the FTP editors, not the stored ones, so unsaved edits
    ''' can be checked before saving.
    ''' </summary>
    Private Sub btnTestPOSConnection_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTestPOSConnection.Click
        Using MyclsTransferFTP As New Atp.Net.Ftp

            Try
                MyclsTransferFTP.Encoding = System.Text.Encoding.Default
                ' The port text goes through Convert.ToInt32, so "21" becomes 21. An empty or
                ' non-numeric port throws before any connection is made, and the Catch reports it
                ' as a connection failure.
                MyclsTransferFTP.Connect(txtFtpAddress.Text, Convert.ToInt32(txtFtpPortNo.Text))
                ' Success is reported only when both Connect and Authenticate return without
                ' throwing. A wrong password therefore shows the error message, with the
                ' exception's text.
                MyclsTransferFTP.Authenticate(txtFtpUserName.Text, txtFtpPassword.Text)
                MessageBox.Show("Connected to Ftp server successfully.", "Test Ftp Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch Ex As Exception
                MessageBox.Show("Unable to connect Ftp server." & vbCrLf & Ex.Message, "Test Ftp Connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Disconnect runs on success and on every failure, including when Connect never
                ' succeeded. The Using block then disposes the client.
                MyclsTransferFTP.Disconnect()
            End Try

        End Using
    End Sub
End Class
