''' <summary>
''' Settings for the Starling: tenant ID, export folder, FTP upload details, the date sales
''' submission starts from and the register of POS terminals, stored in tables AcMalltheStarling
''' and AcMalltheStarlingPosReg of i-Mall.dat.
''' </summary>
Public Class MalltheStarling
    Public Property TenantID As String
    Public Property FileExportDirectory As String
    Public Property IsUploadToFtp As String
    Public Property MallFtpAddress As String
    Public Property MallFtpPortNo As String
    Public Property MallFtpUserName As String
    Public Property MallFtpPassword As String
    Public Property SalesSubmissionEffectiveDate As Date
    Public Property MallPosReg As DataTable
End Class
