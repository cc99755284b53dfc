''' <summary>
''' Settings for The Mines: tenant ID, export folder and FTP upload details, stored in table
''' AcMallTheMines of i-Mall.dat.
''' </summary>
Public Class MallTheMines
    Public Property TenantID As String
    Public Property FileExportDirectory As String
    Public Property IsUploadToFtp As String
    Public Property MallFtpAddress As String
    Public Property MallFtpPortNo As String
    Public Property MallFtpUserName As String
    Public Property MallFtpPassword As String
End Class
