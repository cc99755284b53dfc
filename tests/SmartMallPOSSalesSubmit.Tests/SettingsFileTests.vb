Imports SmartMallPOSSalesSubmit

Public Class SettingsFileTests

    <Fact>
    Public Sub ShippedFileLoadsAndMallSaveIsReadBack()
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "i-Mall-test-" & Guid.NewGuid.ToString("N") & ".dat")
        File.Copy(Path.Combine(Path.GetDirectoryName(GetType(SettingsFileTests).Assembly.Location), "i-Mall.dat"), strFile)
        Try
            Dim db As SmartClientEmbeddedDB = SmartClientEmbeddedDB.Instance
            db.DatasetFile = strFile
            db.RefreshProperty()
            Assert.Equal("Gurney Plaza", db.MallNameToIntegrate)
            Assert.Contains("Data Source=127.0.0.1,1433", db.POSDatabaseConnectionString)
            Assert.Equal("N", db.EnableBrandOutletSalesIntegration)

            db.WriteProperty_MallTheMines(New MallTheMines With {.TenantID = "T100", .FileExportDirectory = "/tmp/out", .IsUploadToFtp = "Y",
                .MallFtpAddress = "127.0.0.1", .MallFtpPortNo = "2121", .MallFtpUserName = "u", .MallFtpPassword = "p"})
            db.RefreshProperty()
            Assert.Equal("T100", db.MyMallTheMines.TenantID)
            Assert.Equal("2121", db.MyMallTheMines.MallFtpPortNo)
            Assert.Equal("Gurney Plaza", db.MallNameToIntegrate)
        Finally
            File.Delete(strFile)
        End Try
    End Sub
End Class
