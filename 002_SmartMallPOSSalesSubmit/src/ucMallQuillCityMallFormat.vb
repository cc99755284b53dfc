' Provides the settings panel for one mall's sales-export format. On load it copies the stored
' tenant ID, export folder and FTP values from the embedded settings store into the editors, and
' on save it builds a new record from the editors, writes it back and refreshes the store. Both
' paths first check that MallName equals the QuillCityMall system name; otherwise they only show a
' message. A folder picker fills the export path, and a test button tries an FTP connect and login
' with the typed values without saving them.
#Region "Imports"

Imports System
Imports System.linq
Imports System.Text
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports ComponentPro.Sftp
Imports System.IO
Imports System.Net.Mail
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports DevExpress.XtraEditors.Repository
Imports SmartMallPOSSalesSubmit.SmartClientClass


#End Region



Public Class ucMallQuillCityMallFormat

    ''' <summary>
    ''' Must be assigned before the control loads, because Load and Save call Equals on this value.
    ''' </summary>
    Private FMallName As String

    Public Property MallName As String
        Get
            Return Me.FMallName
        End Get
        Set(ByVal value As String)
            Me.FMallName = value
        End Set
    End Property

    Private Sub ucMallQuillCityMallFormat_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Skips reading the settings store while the control is hosted in the designer.
        If Not Me.DesignMode Then
            If Me.MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.QuillCityMall)) Then
                With SmartClientEmbeddedDB.Instance.MyMallQuillCityMall
                    Me.txtTenantID.EditValue = .TenantID
                    Me.txtFileExportDirectory.EditValue = .FileExportDirectory
                    ' The stored flag is a "Y" string, so any other value leaves the box
                    ' unchecked.
                    Me.chkIsUploadToFtp.Checked = .IsUploadToFtp.Equals("Y")
                    Me.txtFtpAddress.EditValue = .MallFtpAddress
                    Me.txtFtpPortNo.EditValue = .MallFtpPortNo
                    Me.txtFtpUserName.EditValue = .MallFtpUserName
                    Me.txtFtpPassword.EditValue = .MallFtpPassword
                End With
            Else
                MessageBox.Show(String.Format("Format not support for {0}", Me.MallName))
            End If

        End If

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        If MessageBox.Show("Are you sure you want to save the settings?", "Save Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

            Dim Dir As String = Me.txtFileExportDirectory.Text
            Dim MoveToDir As String
            ' Builds the "sent" subfolder path with exactly one separator, e.g. "C:\Export\" and
            ' "C:\Export" both give "C:\Export\sent".
            If Dir.EndsWith("\") Then
                MoveToDir = Dir & "sent"
            Else
                MoveToDir = Dir & "\sent"
            End If

            ' A blank path skips creating both folders. The folders are created before the
            ' mall-name check, so they exist even when the format is rejected.
            If Not String.IsNullOrWhiteSpace(Dir) AndAlso Not Directory.Exists(Dir) Then
                Directory.CreateDirectory(Dir)
            End If

            If Not String.IsNullOrWhiteSpace(Dir) AndAlso Not Directory.Exists(MoveToDir) Then
                Directory.CreateDirectory(MoveToDir)
            End If

            If Me.MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.QuillCityMall)) Then


                Dim TMall As New MallQuillCityMall
                With TMall
                    .TenantID = Me.txtTenantID.EditValue
                    .FileExportDirectory = Me.txtFileExportDirectory.EditValue
                    .IsUploadToFtp = Me.chkIsUploadToFtp.EditValue
                    .MallFtpAddress = Me.txtFtpAddress.EditValue
                    .MallFtpPortNo = Me.txtFtpPortNo.EditValue
                    .MallFtpUserName = Me.txtFtpUserName.EditValue
                    .MallFtpPassword = Me.txtFtpPassword.EditValue
                End With

                ' Refreshing after the write makes later reads of MyMallQuillCityMall return the
                ' values just saved.
                SmartClientEmbeddedDB.Instance.WriteProperty_MallQuillCityMall(TMall)
                SmartClientEmbeddedDB.Instance.RefreshProperty()
                MessageBox.Show("Mall information saved.", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else
                MessageBox.Show(String.Format("Format not support for {0}", Me.MallName))
            End If

        End If
    End Sub

    Private Sub txtFileExportDirectory_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFileExportDirectory.ButtonClick
        Using dialog As New Windows.Forms.FolderBrowserDialog()
            dialog.Description = "Select the Folder"
            dialog.RootFolder = Environment.SpecialFolder.MyComputer
            If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.txtFileExportDirectory.Text = dialog.SelectedPath
            End If
        End Using
    End Sub

    Private Sub btnTestPOSConnection_Click(sender As Object, e As EventArgs) Handles btnTestPOSConnection.Click
        Using oFtp As New Atp.Net.Ftp
            Try

                oFtp.Encoding = System.Text.Encoding.Default


                ' A non-numeric port makes Convert.ToInt32 throw, which the Catch below reports as
                ' a connection failure.
                oFtp.Connect(txtFtpAddress.Text, Convert.ToInt32(txtFtpPortNo.Text))
                oFtp.Authenticate(txtFtpUserName.Text, txtFtpPassword.Text)
                MessageBox.Show("Connected to Ftp server successfully.", "Test Ftp Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                MessageBox.Show("Unable to connect Ftp server." & vbCrLf & ex.Message, "Test Ftp Connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Runs on success and on failure, so every attempt ends with a disconnect before
                ' the client is disposed.
                oFtp.Disconnect()
            End Try
        End Using
    End Sub
End Class
