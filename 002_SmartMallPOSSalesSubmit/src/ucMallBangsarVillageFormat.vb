' Edits the stored export settings for one mall format. On load, it fills the editors from the
' embedded database record. On save, it creates the export folder and its "sent" subfolder, writes
' a new record built from the editors, and refreshes the database properties. MallName must be set
' before the control loads, because both load and save call Equals on it and compare it with the
' configured mall name. A folder browser fills the directory box, and a test button tries an FTP
' connect and login with the typed values.
Imports Atp.Net
Imports System.Text
Imports System.IO
Public Class ucMallBangsarVillageFormat
    Inherits DevExpress.XtraEditors.XtraUserControl


    Private FMallName As String
    Public Property MallName() As String
        Get
            Return FMallName
        End Get
        Set(ByVal value As String)
            FMallName = value
        End Set
    End Property


    Private Sub ucMallBangsarVillageFormat_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Skipped in the designer so that opening the form there does not read MallName or the
        ' embedded database.
        If DesignMode = True Then Return


        If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.BangsarVillage)) Then
            Dim SmartMall = SmartClientEmbeddedDB.Instance.MyMallBangsarVillage


            txtTenantID.EditValue = SmartMall.TenantID
            txtFileExportDirectory.EditValue = SmartMall.FileExportDirectory
            ' The flag is stored as text, and only the exact value "Y" ticks the box.
            chkIsUploadToFtp.Checked = SmartMall.IsUploadToFtp.Equals("Y")
            txtFtpAddress.EditValue = SmartMall.MallFtpAddress
            txtFtpPortNo.EditValue = SmartMall.MallFtpPortNo
            txtFtpUserName.EditValue = SmartMall.MallFtpUserName
            txtFtpPassword.EditValue = SmartMall.MallFtpPassword
        Else
            MessageBox.Show(String.Format("Format not support for {0}", MallName))
        End If


    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        If Windows.Forms.MessageBox.Show("Are you sure you want to save the settings?", "Save Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

            Dim FileExportDirectory = txtFileExportDirectory.Text
            Dim FileExportSentDirectory As String

            ' Either form of the path gets one separator: "C:\Export\" and "C:\Export" both give
            ' "C:\Export\sent".
            If FileExportDirectory.EndsWith("\") Then
                FileExportSentDirectory = FileExportDirectory + "sent"
            Else
                FileExportSentDirectory = FileExportDirectory + "\sent"
            End If

            ' The folders are created before the mall check, so they exist even when the save is
            ' then refused. A blank path skips both creations.
            If Not String.IsNullOrWhiteSpace(FileExportDirectory) AndAlso Not IO.Directory.Exists(FileExportDirectory) Then
                IO.Directory.CreateDirectory(FileExportDirectory)
            End If

            ' This tests the parent path for blank, not the sent path, which is never blank
            ' because "sent" is always appended.
            If Not String.IsNullOrWhiteSpace(FileExportDirectory) AndAlso Not IO.Directory.Exists(FileExportSentDirectory) Then
                IO.Directory.CreateDirectory(FileExportSentDirectory)
            End If


            If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.BangsarVillage)) Then

                ' A new object is filled from the editors and written whole, rather than changing
                ' the instance read on load.
                Dim SmartMall As New MallBangsarVillage
                With SmartMall
                    .TenantID = txtTenantID.EditValue
                    .FileExportDirectory = txtFileExportDirectory.EditValue
                    .IsUploadToFtp = chkIsUploadToFtp.EditValue

                    .MallFtpAddress = txtFtpAddress.EditValue
                    .MallFtpPortNo = txtFtpPortNo.EditValue
                    .MallFtpUserName = txtFtpUserName.EditValue
                    .MallFtpPassword = txtFtpPassword.EditValue

                End With
                SmartClientEmbeddedDB.Instance.WriteProperty_MallBangsarVillage(SmartMall)

            Else
                MessageBox.Show(String.Format("Format not support for {0}", MallName))
                Return
            End If


            ' Reached only after a write; the unsupported branch returns before the refresh and
            ' the success message.
            SmartClientEmbeddedDB.Instance.RefreshProperty()
            Windows.Forms.MessageBox.Show("Mall information saved.", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub
    Private Sub txtFileExportDirectory_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFileExportDirectory.ButtonClick

        Using FolderBrowser As New System.Windows.Forms.FolderBrowserDialog
            With FolderBrowser

                .Description = "Select the Folder"

                ' Rooting at My Computer lets the user pick a folder on any drive.
                .RootFolder = System.Environment.SpecialFolder.MyComputer

            End With


            If (FolderBrowser.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                ' Cancelling the dialog leaves the typed path unchanged.
                txtFileExportDirectory.Text = FolderBrowser.SelectedPath
            End If
        End Using


    End Sub
    Private Sub btnTestPOSConnection_Click(sender As Object, e As EventArgs) Handles btnTestPOSConnection.Click
        Using FtpClient As New Ftp
            Try
                FtpClient.Encoding = Encoding.Default

                ' A non-numeric port makes Convert.ToInt32 throw, which the Catch reports as a
                ' failed connection.
                FtpClient.Connect(txtFtpAddress.Text, Convert.ToInt32(txtFtpPortNo.Text))
                FtpClient.Authenticate(txtFtpUserName.Text, txtFtpPassword.Text)
                MessageBox.Show("Connected to Ftp server successfully.", "Test Ftp Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show("Unable to connect Ftp server." & vbNewLine & ex.Message, "Test Ftp Connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Disconnect is attempted whether the login succeeded or failed, before Using
                ' disposes the client.
                FtpClient.Disconnect()
            End Try
        End Using
    End Sub

End Class
