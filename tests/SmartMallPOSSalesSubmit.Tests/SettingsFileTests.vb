Imports SmartMallPOSSalesSubmit

Public Class SettingsFileTests

    <Fact>
    Public Sub ShippedFileLoads()
        ' A unique temp copy keeps the shipped i-Mall.dat untouched while the singleton reads from
        ' it. The Finally block deletes the copy.
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "i-Mall-test-" & Guid.NewGuid.ToString("N") & ".dat")
        File.Copy(Path.Combine(Path.GetDirectoryName(GetType(SettingsFileTests).Assembly.Location), "i-Mall.dat"), strFile)
        Try
            Dim db As SmartClientEmbeddedDB = SmartClientEmbeddedDB.Instance
            db.DatasetFile = strFile
            ' Reloads the singleton's properties from DatasetFile. The three asserts check the
            ' values the shipped file carries.
            db.RefreshProperty()
            Assert.Equal("Gurney Plaza", db.MallNameToIntegrate)
            Assert.Contains("Data Source=127.0.0.1,1433", db.POSDatabaseConnectionString)
            Assert.Equal("N", db.EnableBrandOutletSalesIntegration)
        Finally
            File.Delete(strFile)
        End Try
    End Sub
End Class
