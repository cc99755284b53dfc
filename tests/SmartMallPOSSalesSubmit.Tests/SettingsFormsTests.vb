Imports SmartMallPOSSalesSubmit

' The settings live in one singleton and one file beside the program, and the forms are WinForms:
' test classes must not run at the same time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The settings wizard and the mall settings forms, each run on a copy of the shipped i-Mall.dat.
''' Every Save handler first asks "Are you sure" in a MessageBox, so the tests fill the form's
''' controls and then call what the handler calls with them: WriteProperty_Mall… and
''' RefreshProperty. The mall tiles of the wizard open a modal form after saving, so the wizard
''' test stores the choice the way the tile's handler does.
''' </summary>
Public Class SettingsFormsTests
    Implements IDisposable

    Private ReadOnly db As SmartClientEmbeddedDB = SmartClientEmbeddedDB.Instance
    Private ReadOnly strOldFile As String = db.DatasetFile
    Private ReadOnly strOldDesignVillage As String = db.DatasetFile_DesignVillage
    Private ReadOnly strDir As String = Path.Combine(Path.GetTempPath(), "i-Mall-settings-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(strDir)
        File.Copy(Path.Combine(Path.GetDirectoryName(GetType(SettingsFormsTests).Assembly.Location), "i-Mall.dat"), Path.Combine(strDir, "i-Mall.dat"))
        db.DatasetFile = Path.Combine(strDir, "i-Mall.dat")
        db.DatasetFile_DesignVillage = Path.Combine(strDir, "i-Mall_DesignVillage.dat")
        db.RefreshProperty()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        db.DatasetFile = strOldFile
        db.DatasetFile_DesignVillage = strOldDesignVillage
        ' Another test may have left the path on a file it has removed.
        If File.Exists(strOldFile) Then db.RefreshProperty()
        Directory.Delete(strDir, True)
    End Sub

    <Fact>
    Public Sub WizardStoresEachChoiceAndShowsItOnReopen()
        Dim strSkin As String
        Using w As New smpsi20010Settings
            w.Show()
            strSkin = w.TileItem7.Text
            w.TileItem7.PerformClick()
            w.cboSubmissionDate.SelectedIndex = w.cboSubmissionDate.Items.IndexOf("Today")
            w.chkEnableBrandOutletSalesIntegration.Checked = True
            Assert.True(w.tileCtrlBrandSelection.Enabled)
            ' What TileItemMallPellaNo_ItemClick does before it opens the mall's form.
            db.MallNameToIntegrate = w.TileItemNEX.Text
            db.WriteProperty()
        End Using
        Assert.Equal(strSkin, Global.SmartMallPOSSalesSubmit.My.MyProject.Forms.smpsi00001.DefaultLookAndFeel1.LookAndFeel.SkinName)

        db.RefreshProperty()
        Assert.Equal("iMaginary", db.ProgramAppearanceSkinName)
        Assert.Equal("NEX", db.MallNameToIntegrate)
        Assert.Equal("Today", db.DefaultSubmissionDay)
        Assert.Equal("Y", db.EnableBrandOutletSalesIntegration)
        Assert.Equal("Smart POS", db.POSProduct)
        Using w As New smpsi20010Settings
            w.Show()
            Assert.Equal("NEX was selected.", w.lblStep03SelectMall.Text)
            Assert.Equal("Today", w.cboSubmissionDate.Text)
            Assert.True(w.chkEnableBrandOutletSalesIntegration.Checked)
            Assert.True(w.tileCtrlBrandSelection.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub FtpMallFormIsSavedAndReadBackWithItsReceiptNumber()
        Dim strExport As String = Path.Combine(strDir, "WestCoast")
        Using f As New smpsi20150MallWestCoastPlaza
            f.Show()
            With f.UcMallWestCoastPlazaFormat1
                ' Defaults written by RefreshProperty, as the shipped file has no West Coast table.
                Assert.Equal("tenant_01", .txtTenantID.Text)
                Assert.Equal("21", .txtFtpPortNo.Text)
                .txtTenantID.EditValue = "WCP000123"
                .txtFileExportDirectory.EditValue = strExport
                .chkIsUploadToFtp.Checked = True
                .txtFtpAddress.EditValue = "127.0.0.1"
                .txtFtpPortNo.EditValue = "2121"
                .txtFtpUserName.EditValue = "mall"
                .txtFtpPassword.EditValue = "secret"
            End With
            ' btnSave_Click after its question.
            Dim uc = f.UcMallWestCoastPlazaFormat1
            db.WriteProperty_MallWestCoastPlaza(New MallWestCoastPlaza With {.TenantID = uc.txtTenantID.EditValue,
                .FileExportDirectory = uc.txtFileExportDirectory.EditValue, .IsUploadToFtp = uc.chkIsUploadToFtp.EditValue,
                .MallFtpAddress = uc.txtFtpAddress.EditValue, .MallFtpPortNo = uc.txtFtpPortNo.EditValue,
                .MallFtpUserName = uc.txtFtpUserName.EditValue, .MallFtpPassword = uc.txtFtpPassword.EditValue})
            db.RefreshProperty()
        End Using

        Using f As New smpsi20150MallWestCoastPlaza
            f.Show()
            With f.UcMallWestCoastPlazaFormat1
                Assert.Equal("WCP000123", .txtTenantID.Text)
                Assert.Equal(strExport, .txtFileExportDirectory.Text)
                Assert.True(.chkIsUploadToFtp.Checked)
                Assert.Equal("127.0.0.1", .txtFtpAddress.Text)
                Assert.Equal("2121", .txtFtpPortNo.Text)
                Assert.Equal("mall", .txtFtpUserName.Text)
                Assert.Equal("secret", .txtFtpPassword.Text)
            End With
        End Using

        ' A submission stores its receipt number in the file (SubmitSalesWestCoastPlaza); the next
        ' start must continue from it rather than from 1.
        Dim ds As New DataSet
        ds.ReadXml(db.DatasetFile)
        ds.Tables("AcMallWestCoastPlaza").Rows(0)("AutoRunningNo") = "41"
        ds.WriteXml(db.DatasetFile)
        db.RefreshProperty()
        Assert.Equal("41", db.MyMallWestCoastPlaza.AutoRunningNo)
        Assert.Equal("WCP000123", db.MyMallWestCoastPlaza.TenantID)
    End Sub

    <Fact>
    Public Sub SftpMallFormWithPosTerminalsIsSavedAndReadBack()
        Dim strExport As String = Path.Combine(strDir, "DesignVillage")
        Using f As New smpsi20260MallDesignVillage
            f.Show()
            With f.UcMallDesignVillageFormat1
                .txtTenantID.EditValue = "20260001"
                .txtFileExportDirectory.EditValue = strExport
                .chkIsUploadToSFtp.Checked = True
                .txtSFtpAddress.EditValue = "127.0.0.1"
                .txtSFtpPortNo.EditValue = "2222"
                .txtSFtpUserName.EditValue = "tenant"
                .txtSFtpPassword.EditValue = "pw"
                .txtSFtpRemotePath.EditValue = "/in"
                ' Two terminals as btnPOSReg_Click adds them from its dialog.
                Dim dt As DataTable = .dsMaster.Tables("AcMallDesignVillagePosReg")
                For i As Integer = 1 To 2
                    Dim dr As DataRow = dt.NewRow
                    dr("AcApplicationID") = i
                    dr("POSDescription") = "Till " & i
                    dr("POSDatabaseInstance") = "127.0.0.1,1433"
                    dr("POSDatabaseName") = "POS" & i
                    dr("POSDatabaseUserName") = "sa"
                    dr("POSDatabasePassword") = "pw"
                    dr("POSDatabaseIsIntegratedSecurity") = "N"
                    dr("POSDatabaseConnectionString") = "Data Source=127.0.0.1,1433;Initial Catalog=POS" & i
                    dr("Status") = "Connected"
                    dt.Rows.Add(dr)
                Next
                .dsMaster.AcceptChanges()
            End With
            ' btnSave_Click after its question and its licence count check.
            Dim uc = f.UcMallDesignVillageFormat1
            Dim mall As New MallDesignVillage With {.TenantID = uc.txtTenantID.EditValue, .FileExportDirectory = uc.txtFileExportDirectory.EditValue,
                .IsUploadToSFtp = uc.chkIsUploadToSFtp.EditValue, .MallSFtpAddress = uc.txtSFtpAddress.EditValue,
                .MallSFtpPortNo = uc.txtSFtpPortNo.EditValue, .MallSFtpUserName = uc.txtSFtpUserName.EditValue,
                .MallSFtpPassword = uc.txtSFtpPassword.EditValue, .MallSFtpRemotePath = uc.txtSFtpRemotePath.EditValue,
                .MallPosReg = db.MyMallDesignVillage.MallPosReg.Clone()}
            SmartLib.DBCopyDataTableToDataTableWithColumnExists(uc.dsMaster.Tables(0), mall.MallPosReg)
            db.WriteProperty_MallDesignVillage(mall)
            db.RefreshProperty()
        End Using
        Assert.True(File.Exists(db.DatasetFile_DesignVillage))

        Using f As New smpsi20260MallDesignVillage
            f.Show()
            With f.UcMallDesignVillageFormat1
                Assert.Equal("20260001", .txtTenantID.Text)
                Assert.True(.chkIsUploadToSFtp.Checked)
                Assert.Equal("2222", .txtSFtpPortNo.Text)
                Assert.Equal("tenant", .txtSFtpUserName.Text)
                Assert.Equal("pw", .txtSFtpPassword.Text)
                Assert.Equal("/in", .txtSFtpRemotePath.Text)
                Dim dt As DataTable = .dsMaster.Tables(0)
                Assert.Equal(2, dt.Rows.Count)
                Assert.Equal("Till 2", dt.Rows(1)("POSDescription").ToString)
                Assert.Equal("Data Source=127.0.0.1,1433;Initial Catalog=POS2", dt.Rows(1)("POSDatabaseConnectionString").ToString)
            End With
        End Using
    End Sub
End Class
