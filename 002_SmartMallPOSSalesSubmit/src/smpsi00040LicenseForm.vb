Imports System.Text

''' <summary>
''' Shows the licence state that SmartLicenseInfo holds since start-up. Activate asks the licence
''' reader again for an i-Mall licence; the state shown changes only when the program restarts.
''' </summary>
Public Class smpsi00040LicenseForm

    ''' <summary>
    ''' Builds one label line per field. An inactive product shows "Evaluation Copy", while the
    ''' other fields print whatever the instance holds.
    ''' </summary>
    Private Sub smpsi00040LicenseForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sb As New StringBuilder
        With SmartLicenseInfo.Instance
            sb.AppendLine(String.Format("Status: {0}", If(.ProductIsActivate, "Licensed", "Evaluation Copy")))
            sb.AppendLine(String.Format("License Type: {0}", .ProductLicenseType))
            sb.AppendLine(String.Format("Registered To: {0} {1}", .ProductRegisteredToCompanyName, .ProductRegisteredToCompanyROC))
            sb.AppendLine(String.Format("Serial Key: {0}", .ProductSerialKey))
            ' The format item prints only the date part, as yyyy-MM-dd.
            sb.AppendLine(String.Format("Activation Date: {0:yyyy-MM-dd}", .ProductActivationDate))
            sb.AppendLine(String.Format("Licensed Users: {0}", .ProductLicenseUserCount))
            ' The provider fields are joined with single spaces, so an empty field leaves a double
            ' space.
            sb.AppendLine(String.Format("Service Provider: {0} {1} {2} {3}", .ServiceProviderName, .ServiceProviderTelephone, .ServiceProviderEmail, .ServiceProviderWebSite))
        End With
        lblLicense.Text = sb.ToString
    End Sub

    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        ' A fresh reader searches by name, and its result only decides which message appears.
        ' Neither SmartLicenseInfo.Instance nor the label is updated here.
        Dim licenseReader As New SLR.SmartLicenseReader
        licenseReader.FindLicenseByName("i-Mall")
        If licenseReader.ProductIsActivate Then
            MessageBox.Show("i-Mall is activated. Restart i-Mall to use the licence.", "License", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("No licence was found for i-Mall. It stays an Evaluation Copy.", "License", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
