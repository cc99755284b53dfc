''' <summary>
''' Lets a user view and edit the tenant ID and file export directory stored for the Paradigm Mall
''' format. On load, the two editors are filled from the embedded database's current Paradigm Mall
''' record. On save, a new record is built from the editors, written back, and the database
''' properties are refreshed. Both paths act only when MallName matches the Paradigm Mall name, so
''' MallName must be set before the control loads.
''' </summary>
Public Class ucMallParadigmFormat

    Private FMallName As String
    Public Property MallName() As String
        Get
            Return FMallName
        End Get
        Set(ByVal value As String)
            FMallName = value
        End Set
    End Property

#Region "Form Event"

    Private Sub ucMallParadigmFormat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Skipped in the designer, so the embedded database is not read at design time.
        If Me.DesignMode = False Then

            If MallName.Equals(SmartUserSystemSetting.GetSystemMallName(SmartUserSystemSetting.SystemMallName.ParadigmMall)) = True Then

                Dim MyMall As MallParadigmMall = SmartClientEmbeddedDB.Instance.MyMallParadigmMall
                Me.txtTenantID.EditValue = MyMall.TenantID
                Me.txtFileExportDirectory.EditValue = MyMall.FileExportDirectory

                MyMall = Nothing

            Else

                ' Any other mall name leaves both editors empty and only shows this message.
                MessageBox.Show(String.Format("Format not support for {0}", MallName))

            End If

        End If
    End Sub

#End Region

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If MessageBox.Show("Are you sure you want to save the settings?", "Save Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then

            ' Matched against a literal name here, while loading matches against the name returned
            ' by the system setting.
            If MallName.Equals("Paradigm Mall") = True Then

                Dim MyMall As MallParadigmMall = New MallParadigmMall
                With MyMall
                    .TenantID = CStr(Me.txtTenantID.EditValue)
                    .FileExportDirectory = CStr(Me.txtFileExportDirectory.EditValue)

                End With

                SmartClientEmbeddedDB.Instance.WriteProperty_MallParadigmMall(MyMall)

            Else

                MessageBox.Show(String.Format("Format not support for {0}", MallName))
                ' Leaves before the refresh and the confirmation, so nothing is written for other
                ' mall names.
                Exit Sub

            End If

            ' Runs only after the write above, so the refresh follows the new record.
            SmartClientEmbeddedDB.Instance.RefreshProperty()
            MessageBox.Show("Mall information saved.", "Save Mall Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub

    Private Sub txtFileExportDirectory_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFileExportDirectory.ButtonClick
        ' The Using block disposes the dialog, and a cancelled dialog leaves the current path
        ' unchanged.
        Using fDialog As New FolderBrowserDialog
            fDialog.Description = "Select the Folder"
            fDialog.RootFolder = System.Environment.SpecialFolder.MyComputer
            If fDialog.ShowDialog = DialogResult.OK Then
                Me.txtFileExportDirectory.Text = fDialog.SelectedPath
            End If
        End Using
    End Sub

End Class
