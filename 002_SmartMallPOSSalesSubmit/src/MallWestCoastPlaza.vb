''' <summary>
''' Settings for West Coast Plaza: tenant ID, export folder, FTP upload details and the running
''' receipt number, stored in table AcMallWestCoastPlaza of i-Mall.dat.
''' </summary>
Public Class MallWestCoastPlaza
    Public Property TenantID As String
    Public Property FileExportDirectory As String
    Public Property IsUploadToFtp As String
    Public Property MallFtpAddress As String
    Public Property MallFtpPortNo As String
    Public Property MallFtpUserName As String
    Public Property MallFtpPassword As String
    Public Property AutoRunningNo As String
End Class
