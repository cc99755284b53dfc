' Main tile-menu window of the sales submission program. On load it applies the saved skin, reads
' the "i-Mall" license and copies its fields into the shared SmartLicenseInfo singleton, with the
' evaluation branch putting fixed values in place of some reader fields. When the process was
' started with command-line text, that text is handed to the SmartClientEmbeddedDB singleton, and
' the submit-sales dialog opens at once if the singleton then reports auto submit with a date.
' Each tile click opens one modal dialog.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports SmartMallPOSSalesSubmit.SmartClientEmbeddedDB

Public Class smpsi00001

    Private FProgramCommandFromExternal As String

    Private Sub TileItemClose_ItemClick(sender As System.Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItemClose.ItemClick
        '//close application.
        Me.Close()
    End Sub

    Private Sub smpsi00001_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Bonus skins are registered and form skinning is enabled before the skin name from
        ' settings is applied below, so a stored name from the bonus set can be resolved when
        ' SetSkinStyle runs.
        DevExpress.UserSkins.BonusSkins.Register()
        DevExpress.Skins.SkinManager.EnableFormSkins()
        DevExpress.LookAndFeel.LookAndFeelHelper.ForceDefaultLookAndFeelChanged()

        '//Refresh property once from Database to Singleton 
        SmartClientEmbeddedDB.Instance().RefreshProperty()

        '//Update DefaultLookAndFeel1 Appearance 
        DefaultLookAndFeel1.LookAndFeel.SetSkinStyle(SmartClientEmbeddedDB.Instance().ProgramAppearanceSkinName)

        ' The reader is local to this method; only the values copied into the SmartLicenseInfo
        ' singleton below remain after Load ends.
        Dim licenseReader As New SLR.SmartLicenseReader
        '//Set i-Mall License Key.
        licenseReader.FindLicenseByName("i-Mall")

        '//if product is active.
        If licenseReader.ProductIsActivate Then

            ' The title shows the licensee only in the active branch; the evaluation branch writes
            ' a fixed label instead.
            tileCtrlMain.Text = String.Format("{0} (Licensed to: {1})", "i-Mall", licenseReader.ProductRegisteredToCompanyName)

            '//save the license information. 
            Dim licenseInfo As SmartLicenseInfo = SmartLicenseInfo.Instance

            ' Every reader value is copied straight across here, including both ICenter flags and
            ' the license type. ProductExpiryDate and ProductIsExpired are not assigned in this
            ' branch.
            licenseInfo.ProductIsActivate = licenseReader.ProductIsActivate
            licenseInfo.ProductRegisteredToCompanyName = licenseReader.ProductRegisteredToCompanyName
            licenseInfo.ProductRegisteredToCompanyROC = licenseReader.ProductRegisteredToCompanyROC
            licenseInfo.ProductSerialKey = licenseReader.ProductSerialKey
            licenseInfo.ProductActivationDate = licenseReader.ProductActivationDate
            licenseInfo.ProductLicenseType = licenseReader.ProductLicenseType
            licenseInfo.ProductLicenseUserCount = licenseReader.ProductLicenseUserCount
            licenseInfo.ProductIsBlock = licenseReader.ProductIsBlock
            licenseInfo.ProductBlockFromDate = licenseReader.ProductBlockFromDate
            licenseInfo.ProductBlockMessage = licenseReader.ProductBlockMessage
            licenseInfo.ServiceProviderName = licenseReader.ServiceProviderName
            licenseInfo.ServiceProviderContactPerson = licenseReader.ServiceProviderContactPerson
            licenseInfo.ServiceProviderTelephone = licenseReader.ServiceProviderTelephone
            licenseInfo.ServiceProviderFax = licenseReader.ServiceProviderFax
            licenseInfo.ServiceProviderEmail = licenseReader.ServiceProviderEmail
            licenseInfo.ServiceProviderWebSite = licenseReader.ServiceProviderWebSite
            licenseInfo.ICenter_Allow_Business_Intelligence = licenseReader.ICenter_Allow_Business_Intelligence
            licenseInfo.ICenter_Allow_Promotion = licenseReader.ICenter_Allow_Promotion
            licenseInfo.EldeNixWebSite = licenseReader.SmartAccWebSite
            licenseInfo.CoverIsSubscribe = licenseReader.CoverIsSubscribe
            licenseInfo.CoverSerialKey = licenseReader.CoverSerialKey
            licenseInfo.CoverProductSerialKey = licenseReader.CoverProductSerialKey
            licenseInfo.CoverActivationDate = licenseReader.CoverActivationDate
            licenseInfo.CoverExpiryDate = licenseReader.CoverExpiryDate
            licenseInfo.CoverDaysToExpire = licenseReader.CoverDaysToExpire
            licenseInfo.CoverYearVersion = licenseReader.CoverYearVersion

            ' Both conditions are evaluated because And does not short-circuit. The product counts
            ' as blocked only when the block flag is set and today is on or after the block-from
            ' date; for example, with a block-from date equal to today the two messages are shown
            ' and the window closes, while a block-from date of tomorrow lets it open.
            If licenseInfo.ProductIsBlock And Now.Date >= licenseInfo.ProductBlockFromDate Then

                MessageBox.Show(licenseInfo.ProductBlockMessage, "Product Blocked", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                MessageBox.Show("Product had been blocked. System will be closed now.", "Product Blocked", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                ' Close is requested here, but the rest of Load, including the command-line check
                ' below, still runs.
                Me.Close()

            End If


        Else

            tileCtrlMain.Text = String.Format("{0} (Evaluation Copy)", "i-Mall")

            '//save the license information. 
            Dim licenseInfo As SmartLicenseInfo = SmartLicenseInfo.Instance

            ' Fields are copied as in the active branch, except for the license type, expiry,
            ' expired flag and ICenter flags, which get fixed values.
            licenseInfo.ProductIsActivate = licenseReader.ProductIsActivate
            licenseInfo.ProductRegisteredToCompanyName = licenseReader.ProductRegisteredToCompanyName
            licenseInfo.ProductRegisteredToCompanyROC = licenseReader.ProductRegisteredToCompanyROC
            licenseInfo.ProductSerialKey = licenseReader.ProductSerialKey
            licenseInfo.ProductActivationDate = licenseReader.ProductActivationDate
            ' The license type is forced to "Evaluation" whatever the reader holds.
            licenseInfo.ProductLicenseType = "Evaluation"
            licenseInfo.ProductLicenseUserCount = licenseReader.ProductLicenseUserCount
            licenseInfo.ProductIsBlock = licenseReader.ProductIsBlock
            licenseInfo.ProductBlockFromDate = licenseReader.ProductBlockFromDate
            licenseInfo.ProductBlockMessage = licenseReader.ProductBlockMessage
            ' The expiry is set to the start of the year 3000 and marked not expired, so nothing
            ' here ends the evaluation copy by date.
            licenseInfo.ProductExpiryDate = New DateTime(3000, 1, 1)
            licenseInfo.ProductIsExpired = False
            licenseInfo.ServiceProviderName = licenseReader.ServiceProviderName
            licenseInfo.ServiceProviderContactPerson = licenseReader.ServiceProviderContactPerson
            licenseInfo.ServiceProviderTelephone = licenseReader.ServiceProviderTelephone
            licenseInfo.ServiceProviderFax = licenseReader.ServiceProviderFax
            licenseInfo.ServiceProviderEmail = licenseReader.ServiceProviderEmail
            licenseInfo.ServiceProviderWebSite = licenseReader.ServiceProviderWebSite
            ' Both ICenter features are switched on for evaluation copies without consulting the
            ' reader.
            licenseInfo.ICenter_Allow_Business_Intelligence = True
            licenseInfo.ICenter_Allow_Promotion = True
            licenseInfo.EldeNixWebSite = licenseReader.SmartAccWebSite
            licenseInfo.CoverIsSubscribe = licenseReader.CoverIsSubscribe
            licenseInfo.CoverSerialKey = licenseReader.CoverSerialKey
            licenseInfo.CoverProductSerialKey = licenseReader.CoverProductSerialKey
            licenseInfo.CoverActivationDate = licenseReader.CoverActivationDate
            licenseInfo.CoverExpiryDate = licenseReader.CoverExpiryDate
            licenseInfo.CoverDaysToExpire = licenseReader.CoverDaysToExpire
            licenseInfo.CoverYearVersion = licenseReader.CoverYearVersion

        End If

        '//check for external program value.
        If Command() <> String.Empty Then

            ' Command() returns the raw command-line text, and an empty string skips the whole
            ' auto-submit path.
            Dim client As SmartClientEmbeddedDB = SmartClientEmbeddedDB.Instance

            ' After this assignment, the auto-submit flag and submit date are read back from the
            ' same singleton instance.
            client.ExternalProgramInputParam = Command()

            If client.ExternalProgramInputIsAutoSubmitSales = True Then

                ' A submit date equal to Nothing, the type's default value, leaves the dialog
                ' closed even when auto submit is requested.
                If client.ExternalProgramInputSubmitSalesDate <> Nothing Then

                    '//Display the submit dashboard.
                    Using smpsi40010SubmitSales As New smpsi40010SubmitSales
                        ' Load runs before the main window first appears, so in auto-submit mode
                        ' this dialog is shown and must close before the tile menu becomes
                        ' visible.
                        smpsi40010SubmitSales.ShowDialog()
                    End Using

                End If

            End If

        End If

    End Sub

    Private Sub TileItemSettings_ItemClick(sender As System.Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItemSettings.ItemClick
        '//Display the settings.
        Using smpsi20010Settings As New smpsi20010Settings
            ' Using disposes the settings dialog once ShowDialog returns, so every click builds a
            ' new instance.
            smpsi20010Settings.ShowDialog()
        End Using

    End Sub

    ''' <summary>
    ''' About is shown through its default form instance without Using, so it is not disposed here
    ''' and the same instance is shown again on the next click.
    ''' </summary>
    Private Sub TileItemAbout_ItemClick(sender As System.Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItemAbout.ItemClick
        '//Display the About form.
        smpsi00010About.ShowDialog()

    End Sub

    Private Sub TileItemSalesSubmission_ItemClick(sender As System.Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItemSalesSubmission.ItemClick
        '//Display the Submit Sales.

        Using smpsi40010SubmitSales As New smpsi40010SubmitSales
            ' The submit-sales dialog opened from this tile is the same form as the one used for
            ' auto submit in Load, and it is disposed when it closes.
            smpsi40010SubmitSales.ShowDialog()
        End Using

    End Sub

    Private Sub TileItemSubmissionDashboard_ItemClick(sender As System.Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItemSubmissionDashboard.ItemClick
        '//Display the Submission History.

        Using smpsi70020SubmissionHistory As New smpsi70020SubmissionHistory
            ' A new history dialog is created and disposed on each click.
            smpsi70020SubmissionHistory.ShowDialog()
        End Using

    End Sub

    Private Sub TileItemLicense_ItemClick(sender As System.Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItemLicense.ItemClick
        '//Display Activate license form.
        Using smpsi00040LicenseForm As New smpsi00040LicenseForm
            ' The license form is modal. The license title and SmartLicenseInfo values are set
            ' only in Load, so this handler does not refresh them after the form closes.
            smpsi00040LicenseForm.ShowDialog()
        End Using

    End Sub


End Class
