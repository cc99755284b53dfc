' Loads one mall's tenant ID, export folder and FTP settings, along with its list of registered
' POS database connections, into editors and a grid, and writes them back. The load handler reads
' the stored record from the embedded database singleton only when MallName matches the Bedok Mall
' name, so MallName must be set before the control loads. The table in dsMaster is the working
' copy of POS registrations. The registration dialog appends rows to it and renumbers them, the
' refresh button rewrites their status, and save copies them into the record it writes. Saving is
' limited by the licensed user count, and RefreshProperty on the singleton is called after a
' write.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Public Class ucMallBedokMallFormat

    ''' <summary>
    ''' Backing field for MallName. It starts as Nothing, so it must be assigned before the load
    ''' handler calls Equals on it.
    ''' </summary>
    Dim FMallName As String
    Public Property MallName() As String
        Get
            Return FMallName
        End Get
        Set(ByVal value As String)
            FMallName = value
        End Set
    End Property

    Private Sub ucMallBedokMallFormat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer so the embedded database singleton is only read at run time.
        If Not Me.DesignMode Then
            ' Seven characters, entered through the KeyPress handler below, which lets only digits
            ' and control keys through.
            txtTenantID.Properties.MaxLength = 7
            If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.BedokMall)) Then
                Dim m As MallBedokMall = SmartClientEmbeddedDB.Instance().MyMallBedokMall
                Me.txtTenantID.EditValue = m.TenantID
                Me.txtFileExportDirectory.EditValue = m.FileExportDirectory
                ' The stored flag is a string, and only exactly "Y" ticks the box.
                Me.chkIsUploadToFtp.Checked = m.IsUploadToFtp.Equals("Y")
                Me.txtFtpAddress.EditValue = m.MallFtpAddress
                Me.txtFtpPortNo.EditValue = m.MallFtpPortNo
                Me.txtFtpUserName.EditValue = m.MallFtpUserName
                Me.txtFtpPassword.EditValue = m.MallFtpPassword
                ' Copies the stored registrations into the grid's table, matched by column names
                ' that exist in both tables. After this the editors hold the values, so m is
                ' released.
                SmartLib.DBCopyDataTableToDataTableWithColumnExists(m.MallPosReg, Me.dsMaster.Tables(0))
                m = Nothing
            Else
                ' For any other mall name the editors stay empty and only this message appears.
                MessageBox.Show(String.Format("Format not support for {0}", MallName))
            End If


        End If
    End Sub


    Private Sub txtFileExportDirectory_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFileExportDirectory.ButtonClick
        Using FolderBrowserDialog1 As New FolderBrowserDialog
            ' Show the FolderBrowserDialog.  
            FolderBrowserDialog1.Description = "Select the Folder"
            ' Rooting the browser at MyComputer lets the user pick a folder on any drive.
            FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.MyComputer

            If (FolderBrowserDialog1.ShowDialog() = DialogResult.OK) Then
                Me.txtFileExportDirectory.Text = FolderBrowserDialog1.SelectedPath
            End If
        End Using
    End Sub

    Private Sub btnTestPOSConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestPOSConnection.Click

        Using myFtp As New Atp.Net.Ftp
            Try

                myFtp.Encoding = System.Text.Encoding.Default
                ' Convert.ToInt32 throws on a blank or non-numeric port, and the Catch below
                ' reports that like any other connection failure.
                myFtp.Connect(Me.txtFtpAddress.Text, Convert.ToInt32(Me.txtFtpPortNo.Text))
                myFtp.Authenticate(Me.txtFtpUserName.Text, Me.txtFtpPassword.Text)
                MessageBox.Show("Connected to Ftp server successfully.", "Test Ftp Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)


            Catch ex As Exception
                MessageBox.Show("Unable to connect Ftp server." + _
                                ControlChars.NewLine + ex.Message, "Test Ftp Connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Disconnect runs on both the success and the failure path, before Using disposes
                ' the client.
                myFtp.Disconnect()
            End Try


        End Using
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If MessageBox.Show("Are you sure you want to save the settings?", "Save Settings", MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

            ' The row count plus one must not exceed the licensed count. For example, with a count
            ' of 5, four rows give 5 <= 5 and save goes ahead, while five rows give 6 and save is
            ' refused.
            If dsMaster.Tables("AcMallBedokMallPOSReg").Rows.Count + 1 <= SmartLicenseInfo.Instance().ProductLicenseUserCount Then


                If Me.MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.BedokMall)) Then
                    Dim cMyMallBedokMall As New MallBedokMall
                    With cMyMallBedokMall
                        .TenantID = Me.txtTenantID.EditValue
                        .FileExportDirectory = Me.txtFileExportDirectory.EditValue
                        .IsUploadToFtp = Me.chkIsUploadToFtp.EditValue
                        .MallFtpAddress = Me.txtFtpAddress.EditValue
                        .MallFtpPortNo = Me.txtFtpPortNo.EditValue
                        .MallFtpUserName = Me.txtFtpUserName.EditValue
                        .MallFtpPassword = Me.txtFtpPassword.EditValue
                        ' The new record starts from a clone of the stored registration table. The
                        ' grid rows are copied into it only when the grid has any.
                        .MallPosReg = SmartClientEmbeddedDB.Instance().MyMallBedokMall.MallPosReg.Clone
                        ' Marks every grid row as unchanged before the rows are copied into the
                        ' record.
                        Me.dsMaster.AcceptChanges()
                        If dsMaster.Tables("AcMallBedokMallPOSReg").Rows.Count > 0 Then SmartLib.DBCopyDataTableToDataTableWithColumnExists(dsMaster.Tables(0), .MallPosReg)

                        Dim ExportDir As String = Me.txtFileExportDirectory.Text
                        Dim ArchiveExportDir As String
                        ' The archive folder is always "sent" under the export folder. For
                        ' example, both "C:\Exp\" and "C:\Exp" give "C:\Exp\sent".
                        If ExportDir.EndsWith("\") Then
                            ArchiveExportDir = ExportDir + "sent"
                        Else
                            ArchiveExportDir = ExportDir + "\sent"
                        End If

                        ' A blank path skips both creations. Otherwise the export folder and its
                        ' sent subfolder are created if missing, before the record is written.
                        If Not String.IsNullOrWhiteSpace(ExportDir) AndAlso Not IO.Directory.Exists(ExportDir) Then IO.Directory.CreateDirectory(ExportDir)
                        If Not String.IsNullOrWhiteSpace(ExportDir) AndAlso Not IO.Directory.Exists(ArchiveExportDir) Then IO.Directory.CreateDirectory(ArchiveExportDir)

                    End With
                    ' Only the Bedok Mall branch writes a record. The other branch exits early, so
                    ' neither RefreshProperty nor the success message runs for it.
                    SmartClientEmbeddedDB.Instance().WriteProperty_MallBedokMall(cMyMallBedokMall)
                Else
                    MessageBox.Show(String.Format("Format not support for {0}", MallName))
                    Exit Sub
                End If

                SmartClientEmbeddedDB.Instance().RefreshProperty()


                MessageBox.Show("Mall information saved.", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Not Allowed to save mall information ! " + Environment.NewLine + _
                                "POS Terminal Setting exceeded maximum number of licensed users !", _
                                "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If


    End Sub


    Private Sub btnPOSReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPOSReg.Click

        ' Doubling each ampersand makes the product name show "&" literally instead of treating it
        ' as a mnemonic marker.
        Using newPOSRegConnectionDlg As New smpsi20120POSRegConnectionDlg(SmartClientEmbeddedDB.Instance().POSProduct.Replace("&", "&&"))

            dsMaster.AcceptChanges()
            ' The dialog gets the grid's own table object, so it sees the registrations that
            ' already exist.
            newPOSRegConnectionDlg.MallPosPreReg = Me.dsMaster.Tables("AcMallBedokMallPOSReg")

            If newPOSRegConnectionDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                With newPOSRegConnectionDlg
                    Dim row As DataRow = dsMaster.Tables("AcMallBedokMallPOSReg").NewRow()
                    With newPOSRegConnectionDlg
                        row.Item("POSDescription") = .Decription
                        row.Item("POSDatabaseInstance") = .DatabaseInstanceName
                        row.Item("POSDatabaseName") = .DatabaseName
                        row.Item("POSDatabaseUserName") = .UserName
                        row.Item("POSDatabasePassword") = .Password
                        row.Item("POSDatabaseIsIntegratedSecurity") = .IsIntegratedSecurityYN
                        row.Item("POSDatabaseConnectionString") = .ConnectionString
                        ' A new row starts as Connected. The refresh button later rechecks it
                        ' against its connection string.
                        row.Item("Status") = "Connected"
                    End With

                    dsMaster.Tables("AcMallBedokMallPOSReg").Rows.Add(row)
                    With dsMaster.Tables("AcMallBedokMallPOSReg")
                        ' Renumbers AcApplicationID from 1 over every row in table order, so the
                        ' IDs stay consecutive after each add. For example, three rows get 1, 2
                        ' and 3.
                        Dim Id As Integer = 1
                        For Each rowList As DataRow In dsMaster.Tables("AcMallBedokMallPOSReg").Rows
                            rowList.Item("AcApplicationID") = Id
                            Id = Id + 1
                        Next
                    End With
                    dsMaster.AcceptChanges()

                End With
            End If
        End Using

    End Sub

    Private Sub btnRefreshStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshStatus.Click
        ' The button is disabled while each connection string is probed. It is re-enabled at the
        ' end, including when the table is empty.
        Me.btnRefreshStatus.Enabled = False
        If dsMaster.Tables("AcMallBedokMallPOSReg").Rows.Count > 0 Then

            For Each row As DataRow In dsMaster.Tables("AcMallBedokMallPOSReg").Rows
                ' Each row's status is recomputed from its own stored connection string. The
                ' confirmation appears only when at least one row exists.
                If SmartLib.GetPOSTerminalConnectionStatus(row("POSDatabaseConnectionString")) Then
                    row("Status") = "Connected"
                Else
                    row("Status") = "Disconnected"
                End If
            Next
            dsMaster.AcceptChanges()
            MessageBox.Show("Registered POS Terminal Connection Refreshed !", "POS Terminal Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Me.btnRefreshStatus.Enabled = True
    End Sub

    Private Sub gvMaster_RowCountChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gvMaster.RowCountChanged
        ' Committing on every row count change removes rows deleted in the grid from the table.
        ' Without it, Rows.Count would still include deleted rows, which would inflate the licence
        ' check in save.
        Me.dsMaster.AcceptChanges()
    End Sub

    Private Sub txtTenantID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTenantID.KeyPress
        If Char.IsDigit(e.KeyChar) = False And _
            Char.IsControl(e.KeyChar) = False Then
            ' Setting Handled discards the key, so only digits and control keys such as Backspace
            ' reach the editor.
            e.Handled = True
        End If
    End Sub
End Class
