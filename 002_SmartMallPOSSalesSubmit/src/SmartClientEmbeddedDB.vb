Imports System.IO

''' <summary>
''' Keeps the program's settings in one XML data set file next to the executable and exposes them as
''' properties of one shared object. Row 0 of AcApplication holds the general values, and each mall
''' or brand outlet has its own table, mirrored by one section object. RefreshProperty copies the
''' file into the properties. Each WriteProperty method reads the whole file again, changes one
''' table and writes all of it back. Four of the save methods also create an empty side file the
''' first time they find none.
''' </summary>
Public Class SmartClientEmbeddedDB

    ''' <summary>
    ''' Holds the one shared object that Instance hands out.
    ''' </summary>
    Private Shared FInstance As SmartClientEmbeddedDB

    ''' <summary>
    ''' Data files sit next to the executable. With DirectoryPath C:\App this gives
    ''' C:\App\i-Mall.dat.
    ''' </summary>
    Private FDatasetFile As String = String.Format("{0}\{1}{2}", My.Application.Info.DirectoryPath, "i-Mall", ".dat")
    ''' <summary>
    ''' Side files like this one are created empty by the matching write method when missing.
    ''' </summary>
    Private FDatasetFile_NUSentral As String = String.Format("{0}\{1}{2}", My.Application.Info.DirectoryPath, "i-Mall_NUSentral", ".dat")
    ''' <summary>
    ''' Side file for the MalltheStarling section, created empty by WriteProperty_MalltheStarling
    ''' when missing. With DirectoryPath C:\App the path is C:\App\i-Mall_theStarling.dat. Nothing
    ''' in this class reads it back.
    ''' </summary>
    Private FDatasetFile_theStarling As String = String.Format("{0}\{1}{2}", My.Application.Info.DirectoryPath, "i-Mall_theStarling", ".dat")
    ''' <summary>
    ''' Side file for the brand outlet section. WriteProperty_BrandOutletValmebex creates it empty
    ''' the first time it finds no file at this path.
    ''' </summary>
    Private FDatasetFile_BrandOutlet_Valmebex As String = String.Format("{0}\{1}{2}", My.Application.Info.DirectoryPath, "i-Mall_BrandOutlet_Valmebex", ".dat")
    ''' <summary>
    ''' Side file for MyMallRENNOTIXCityMall. WriteProperty_MallRENNOTIXCityMall creates it empty
    ''' when absent.
    ''' </summary>
    Private FDatasetFile_RENNOTIXCityMall As String = String.Format("{0}\{1}{2}", My.Application.Info.DirectoryPath, "i-Mall_RENNOTIXCityMall", ".dat")
    ''' <summary>
    ''' Side file for MyMallDesignVillage. WriteProperty_MallDesignVillage creates it empty when
    ''' absent.
    ''' </summary>
    Private FDatasetFile_DesignVillage As String = String.Format("{0}\{1}{2}", My.Application.Info.DirectoryPath, "i-Mall_DesignVillage", ".dat")

    ''' <summary>
    ''' AcApplication values are held as raw text, exactly as read. Flags such as this one are not
    ''' converted to Boolean, so callers compare the strings themselves.
    ''' </summary>
    Private FEnableLogFile As String
    ''' <summary>
    ''' Loaded from AcApplication row 0 by RefreshProperty and saved there by WriteProperty. Neither
    ''' side checks the value.
    ''' </summary>
    Private FProgramAppearanceSkinName As String

    ''' <summary>
    ''' Loaded by RefreshProperty and saved by WriteProperty, with no validation on either side.
    ''' </summary>
    Private FPOSProduct As String
    Private FMallNameToIntegrate As String
    ''' <summary>
    ''' Becomes "Yesterday" in memory when the file has no DefaultSubmissionDay column.
    ''' </summary>
    Private FDefaultSubmissionDay As String
    ''' <summary>
    ''' Text flag. RefreshProperty puts "N" into the file when the column is missing.
    ''' </summary>
    Private FEnableBrandOutletSalesIntegration As String
    ''' <summary>
    ''' RefreshProperty puts an empty string into the file when the column is missing.
    ''' </summary>
    Private FBrandOutletNameToIntegrate As String

    ''' <summary>
    ''' RefreshProperty reads all six POS connection fields, but WriteProperty saves none of them.
    ''' Only WritePropertyPOSConnectionDetail changes them in the file. It takes its values as
    ''' arguments, not from these fields.
    ''' </summary>
    Private FPOSDatabaseInstance As String
    Private FPOSDatabaseName As String
    Private FPOSDatabaseUserName As String
    Private FPOSDatabasePassword As String
    ''' <summary>
    ''' Stored as text like the rest. No Boolean conversion is done in this class.
    ''' </summary>
    Private FPOSDatabaseIsIntegratedSecurity As String
    ''' <summary>
    ''' Read as its own stored value. Nothing here builds it from the instance, database and
    ''' credential fields above.
    ''' </summary>
    Private FPOSDatabaseConnectionString As String

    ''' <summary>
    ''' The constructor creates each section object below, and RefreshProperty then fills it in
    ''' place from the matching table. If a property setter replaces one, RefreshProperty fills the
    ''' new object instead. If one is set to Nothing, its With block throws and no later section is
    ''' loaded.
    ''' </summary>
    Private FMyMallPellaNo As MallPellaNo
    Private FMyMallEmpireShoppingGallery As MallEmpireShoppingGallery
    Private FMyMallQueensBayMall As MallQueensBayMall
    Private FMyMallGurneyPlaza As MallGurneyPlaza
    Private FMyMallTheMines As MallTheMines
    Private FMyMallSungeiWangPlaza As MallSungeiWangPlaza
    Private FMyMallParadigmMall As MallParadigmMall
    Private FMyMallKLIA As MallKLIA
    Private FMyMallJPO As MallJPO
    Private FMyMallNEX As MallNEX
    Private FMyMallWestCoastPlaza As MallWestCoastPlaza
    Private FMyMallNUSentral As MallNUSentral
    Private FMyMallBangsarVillage As MallBangsarVillage
    Private FMyMallAtriaShoppingGallery As MallAtriaShoppingGallery
    Private FMyMallEastCoastMall As MallEastCoastMall
    Private FMyMallQuillCityMall As MallQuillCityMall
    Private FMyMalltheStarling As MalltheStarling
    Private FMyMallRENNOTIXCityMall As MallRENNOTIXCityMall
    Private FMyMallBedokMall As MallBedokMall
    Private FMyMallDesignVillage As MallDesignVillage

    ''' <summary>
    ''' Filled last by RefreshProperty, so it keeps its previous values whenever any earlier section
    ''' throws.
    ''' </summary>
    Private FMyBrandOutletValmebex As BrandOutletValmebex

    ''' <summary>
    ''' Every read and write in this class opens the shared instance's DatasetFile. Changing it on
    ''' Instance() redirects all of them.
    ''' </summary>
    Public Property DatasetFile() As String
        Get
            ' Returns the path as last set. The default is built once, when the object is created.
            Return FDatasetFile
        End Get
        Set(ByVal value As String)
            ' The path is not checked here. A missing file makes the next ReadXml throw inside the
            ' caller's Try, which shows a dialog and changes nothing.
            FDatasetFile = value
        End Set
    End Property

    ''' <summary>
    ''' The NUSentral save tests this path through Instance() with File.Exists. A new value set on
    ''' Instance() therefore moves where that side file is created.
    ''' </summary>
    Public Property DatasetFile_NUSentral() As String
        Get
            Return FDatasetFile_NUSentral
        End Get
        Set(ByVal value As String)
            FDatasetFile_NUSentral = value
        End Set
    End Property

    ''' <summary>
    ''' Same use as the NUSentral path, for the side file created by WriteProperty_MalltheStarling.
    ''' </summary>
    Public Property DatasetFile_theStarling() As String
        Get
            Return FDatasetFile_theStarling
        End Get
        Set(ByVal value As String)
            FDatasetFile_theStarling = value
        End Set
    End Property

    ''' <summary>
    ''' Same use, for the side file created by WriteProperty_MallRENNOTIXCityMall.
    ''' </summary>
    Public Property DatasetFile_RENNOTIXCityMall() As String
        Get
            Return FDatasetFile_RENNOTIXCityMall
        End Get
        Set(ByVal value As String)
            FDatasetFile_RENNOTIXCityMall = value
        End Set
    End Property

    ''' <summary>
    ''' Same use, for the side file created by WriteProperty_MallDesignVillage.
    ''' </summary>
    Public Property DatasetFile_DesignVillage() As String
        Get
            Return FDatasetFile_DesignVillage
        End Get
        Set(ByVal value As String)
            FDatasetFile_DesignVillage = value
        End Set
    End Property

    ''' <summary>
    ''' Same use, for the side file created by WriteProperty_BrandOutletValmebex.
    ''' </summary>
    Public Property DatasetFile_BrandOutlet_Valmebex() As String
        Get
            Return FDatasetFile_BrandOutlet_Valmebex
        End Get
        Set(ByVal value As String)
            FDatasetFile_BrandOutlet_Valmebex = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this changes memory only. The file takes the value when WriteProperty runs, and
    ''' RefreshProperty before that restores the stored text.
    ''' </summary>
    Public Property EnableLogFile() As String
        Get
            Return FEnableLogFile
        End Get
        Set(ByVal value As String)
            FEnableLogFile = value
        End Set
    End Property

    ''' <summary>
    ''' Only WriteProperty copies this into AcApplication row 0.
    ''' </summary>
    Public Property ProgramAppearanceSkinName() As String
        Get
            Return FProgramAppearanceSkinName
        End Get
        Set(ByVal value As String)
            FProgramAppearanceSkinName = value
        End Set
    End Property

    ''' <summary>
    ''' Replacing the object does not touch the file. WriteProperty_MallPellaNo takes the object to
    ''' save as an argument, so the caller decides which object is written.
    ''' </summary>
    Public Property MyMallPellaNo() As MallPellaNo
        Get
            Return FMyMallPellaNo
        End Get
        Set(ByVal value As MallPellaNo)
            FMyMallPellaNo = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by AcMallEmpireShoppingGallery, which RefreshProperty reads but never creates. Only
    ''' its six POS connection values are loaded and saved.
    ''' </summary>
    Public Property MyMallEmpireShoppingGallery() As MallEmpireShoppingGallery
        Get
            Return FMyMallEmpireShoppingGallery
        End Get
        Set(ByVal value As MallEmpireShoppingGallery)
            FMyMallEmpireShoppingGallery = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by AcMallQueensBayMall, which must already be in the file. Tenant, export folder and
    ''' FTP values only.
    ''' </summary>
    Public Property MyMallQueensBayMall() As MallQueensBayMall
        Get
            Return FMyMallQueensBayMall
        End Get
        Set(ByVal value As MallQueensBayMall)
            FMyMallQueensBayMall = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by AcMallGurneyPlaza, with the same seven columns as the QueensBayMall table and the
    ''' same requirement that the table already exist.
    ''' </summary>
    Public Property MyMallGurneyPlaza() As MallGurneyPlaza
        Get
            Return FMyMallGurneyPlaza
        End Get
        Set(ByVal value As MallGurneyPlaza)
            FMyMallGurneyPlaza = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by AcMallTheMines, holding the seven tenant and FTP values. RefreshProperty does not
    ''' create it.
    ''' </summary>
    Public Property MyMallTheMines() As MallTheMines
        Get
            Return FMyMallTheMines
        End Get
        Set(ByVal value As MallTheMines)
            FMyMallTheMines = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by AcMallSungeiWangPlaza, holding the seven tenant and FTP values. RefreshProperty
    ''' does not create it.
    ''' </summary>
    Public Property MyMallSungeiWangPlaza() As MallSungeiWangPlaza
        Get
            Return FMyMallSungeiWangPlaza
        End Get
        Set(ByVal value As MallSungeiWangPlaza)
            FMyMallSungeiWangPlaza = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by AcMallParadigmMall. Only TenantID and FileExportDirectory are read and written.
    ''' </summary>
    Public Property MyMallParadigmMall() As MallParadigmMall
        Get
            Return FMyMallParadigmMall
        End Get
        Set(ByVal value As MallParadigmMall)
            FMyMallParadigmMall = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by table AcMallKLIA2 and its registration table AcMallKLIA2PosReg. RefreshProperty
    ''' creates both when missing.
    ''' </summary>
    Public Property MyMallKLIA() As MallKLIA
        Get
            Return FMyMallKLIA
        End Get
        Set(ByVal value As MallKLIA)
            FMyMallKLIA = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by AcMallJPO. It is the only Ftp section here that also keeps MallFtpRemotePath.
    ''' </summary>
    Public Property MyMallJPO() As MallJPO
        Get
            Return FMyMallJPO
        End Get
        Set(ByVal value As MallJPO)
            FMyMallJPO = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by AcMallNEX plus AcMallNEXPosReg. AutoRunningNo is loaded but WriteProperty_MallNEX
    ''' does not save it.
    ''' </summary>
    Public Property MyMallNEX() As MallNEX
        Get
            Return FMyMallNEX
        End Get
        Set(ByVal value As MallNEX)
            FMyMallNEX = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by AcMallWestCoastPlaza, which has AutoRunningNo but no registration table.
    ''' </summary>
    Public Property MyMallWestCoastPlaza() As MallWestCoastPlaza
        Get
            Return FMyMallWestCoastPlaza
        End Get
        Set(ByVal value As MallWestCoastPlaza)
            FMyMallWestCoastPlaza = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by AcMallNUSentral and AcMallNUSentralPosReg. Saving it also creates the NUSentral
    ''' side file once.
    ''' </summary>
    Public Property MyMallNUSentral() As MallNUSentral
        Get
            Return FMyMallNUSentral
        End Get
        Set(ByVal value As MallNUSentral)
            FMyMallNUSentral = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by AcMallBangsarVillage, which RefreshProperty creates without AcApplicationID or
    ''' AutoRunningNo.
    ''' </summary>
    Public Property MyMallBangsarVillage() As MallBangsarVillage
        Get
            Return FMyMallBangsarVillage
        End Get
        Set(ByVal value As MallBangsarVillage)
            FMyMallBangsarVillage = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by AcMallAtriaShoppingGallery, which has the same column layout as the BangsarVillage
    ''' table.
    ''' </summary>
    Public Property MyMallAtriaShoppingGallery() As MallAtriaShoppingGallery
        Get
            Return FMyMallAtriaShoppingGallery
        End Get
        Set(ByVal value As MallAtriaShoppingGallery)
            FMyMallAtriaShoppingGallery = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by AcMallEastCoastMall. Its AutoRunningNo default is an empty string rather than "0".
    ''' </summary>
    Public Property MyMallEastCoastMall() As MallEastCoastMall
        Get
            Return FMyMallEastCoastMall
        End Get
        Set(ByVal value As MallEastCoastMall)
            FMyMallEastCoastMall = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by AcMallQuillCityMall, holding the seven tenant and FTP values only.
    ''' </summary>
    Public Property MyMallQuillCityMall() As MallQuillCityMall
        Get
            Return FMyMallQuillCityMall
        End Get
        Set(ByVal value As MallQuillCityMall)
            FMyMallQuillCityMall = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by AcMalltheStarling and its registration table. It is the only section here that
    ''' carries a date, SalesSubmissionEffectiveDate.
    ''' </summary>
    Public Property MyMalltheStarling() As MalltheStarling
        Get
            Return FMyMalltheStarling
        End Get
        Set(ByVal value As MalltheStarling)
            FMyMalltheStarling = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by AcMallRENNOTIXCityMall, which uses SFtp columns and a registration table. Saving
    ''' it creates a side file once.
    ''' </summary>
    Public Property MyMallRENNOTIXCityMall() As MallRENNOTIXCityMall
        Get
            Return FMyMallRENNOTIXCityMall
        End Get
        Set(ByVal value As MallRENNOTIXCityMall)
            FMyMallRENNOTIXCityMall = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by AcMallBedokMall and AcMallBedokMallPosReg. No side file is created for this
    ''' section.
    ''' </summary>
    Public Property MyMallBedokMall() As MallBedokMall
        Get
            Return FMyMallBedokMall
        End Get
        Set(ByVal value As MallBedokMall)
            FMyMallBedokMall = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by AcMallDesignVillage, which has the same layout as the RENNOTIXCityMall table and
    ''' its own side file.
    ''' </summary>
    Public Property MyMallDesignVillage() As MallDesignVillage
        Get
            Return FMyMallDesignVillage
        End Get
        Set(ByVal value As MallDesignVillage)
            FMyMallDesignVillage = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by AcBrandOutletValmebex. It holds SFtp settings under BrandOutlet column names, plus
    ''' four identifier columns.
    ''' </summary>
    Public Property MyBrandOutletValmebex() As BrandOutletValmebex
        Get
            Return FMyBrandOutletValmebex
        End Get
        Set(ByVal value As BrandOutletValmebex)
            FMyBrandOutletValmebex = value
        End Set
    End Property

    ''' <summary>
    ''' WriteProperty assigns this column without a check, so the column must already be in
    ''' AcApplication.
    ''' </summary>
    Public Property POSProduct() As String
        Get
            Return FPOSProduct
        End Get
        Set(ByVal value As String)
            FPOSProduct = value
        End Set
    End Property

    ''' <summary>
    ''' Same as POSProduct: it is loaded and saved as text, and the column must exist before
    ''' WriteProperty runs.
    ''' </summary>
    Public Property MallNameToIntegrate() As String
        Get
            Return FMallNameToIntegrate
        End Get
        Set(ByVal value As String)
            FMallNameToIntegrate = value
        End Set
    End Property

    ''' <summary>
    ''' WriteProperty adds the column when missing. Saving is therefore the step that makes a
    ''' "Yesterday" fallback part of the file.
    ''' </summary>
    Public Property DefaultSubmissionDay() As String
        Get
            Return FDefaultSubmissionDay
        End Get
        Set(ByVal value As String)
            FDefaultSubmissionDay = value
        End Set
    End Property

    ''' <summary>
    ''' WriteProperty assigns this column without checking. RefreshProperty must have run against
    ''' the file once, so that the column was added and saved.
    ''' </summary>
    Public Property EnableBrandOutletSalesIntegration() As String
        Get
            Return FEnableBrandOutletSalesIntegration
        End Get
        Set(ByVal value As String)
            FEnableBrandOutletSalesIntegration = value
        End Set
    End Property

    ''' <summary>
    ''' Same dependence on an earlier RefreshProperty as the flag above.
    ''' </summary>
    Public Property BrandOutletNameToIntegrate() As String
        Get
            Return FBrandOutletNameToIntegrate
        End Get
        Set(ByVal value As String)
            FBrandOutletNameToIntegrate = value
        End Set
    End Property

    ''' <summary>
    ''' Only WritePropertyPOSConnectionDetail changes this column in the file. Setting the property
    ''' alone is undone by the next RefreshProperty.
    ''' </summary>
    Public Property POSDatabaseInstance() As String
        Get
            Return FPOSDatabaseInstance
        End Get
        Set(ByVal value As String)
            FPOSDatabaseInstance = value
        End Set
    End Property

    ''' <summary>
    ''' Text as stored. It is changed in the file only through WritePropertyPOSConnectionDetail.
    ''' </summary>
    Public Property POSDatabaseName() As String
        Get
            Return FPOSDatabaseName
        End Get
        Set(ByVal value As String)
            FPOSDatabaseName = value
        End Set
    End Property

    ''' <summary>
    ''' Text as stored. It is changed in the file only through WritePropertyPOSConnectionDetail.
    ''' </summary>
    Public Property POSDatabaseUserName() As String
        Get
            Return FPOSDatabaseUserName
        End Get
        Set(ByVal value As String)
            FPOSDatabaseUserName = value
        End Set
    End Property

    ''' <summary>
    ''' Held and saved as plain text, like every other value in this class.
    ''' </summary>
    Public Property POSDatabasePassword() As String
        Get
            Return FPOSDatabasePassword
        End Get
        Set(ByVal value As String)
            FPOSDatabasePassword = value
        End Set
    End Property

    ''' <summary>
    ''' Text flag read from AcApplication. No conversion to Boolean happens here.
    ''' </summary>
    Public Property POSDatabaseIsIntegratedSecurity() As String
        Get
            Return FPOSDatabaseIsIntegratedSecurity
        End Get
        Set(ByVal value As String)
            FPOSDatabaseIsIntegratedSecurity = value
        End Set
    End Property

    ''' <summary>
    ''' Read as its own value. No code here keeps it in step with the separate instance, database
    ''' and credential fields.
    ''' </summary>
    Public Property POSDatabaseConnectionString() As String
        Get
            Return FPOSDatabaseConnectionString
        End Get
        Set(ByVal value As String)
            FPOSDatabaseConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty string so the Contains checks below do not throw. Setting it to Nothing
    ''' would make both derived properties throw.
    ''' </summary>
    Private FExternalProgramInputParam As String = String.Empty
    ''' <summary>
    ''' The two read-only properties below work it out again from this text on every read. Changing
    ''' it changes both of them at once.
    ''' </summary>
    Public Property ExternalProgramInputParam() As String
        Get
            Return FExternalProgramInputParam
        End Get
        Set(ByVal value As String)
            ' The value is stored without trimming. Leading spaces end up in the key part of the
            ' split below and make the exact key match fail.
            FExternalProgramInputParam = value
        End Set
    End Property

    ''' <summary>
    ''' Case-sensitive substring match. It is true even when the date part is missing or malformed,
    ''' and in that case ExternalProgramInputSubmitSalesDate returns New DateTime.
    ''' </summary>
    Public ReadOnly Property ExternalProgramInputIsAutoSubmitSales() As Boolean
        Get
            ' Examples: "-AutoSubmitSalesDate=" and "AutoSubmitSalesDateX" both give True, because
            ' only a substring is needed. "autosubmitsalesdate=" gives False.
            Dim bResult As Boolean = False
            If ExternalProgramInputParam.Contains("AutoSubmitSalesDate") Then
                bResult = True
            End If
            ' Gives False for the initial empty string.
            Return bResult
        End Get
    End Property

    ''' <summary>
    ''' Returns New DateTime, which is DateTime.MinValue, when the key is absent, the input does not
    ''' split into exactly two parts on "=", the key differs, or the date does not parse.
    ''' </summary>
    Public ReadOnly Property ExternalProgramInputSubmitSalesDate() As DateTime
        Get
            ' This is the value returned on every path that does not parse a date.
            Dim dtResult As DateTime = New DateTime
            ' Same substring test as ExternalProgramInputIsAutoSubmitSales, so both properties
            ' agree on whether the key is present.
            If ExternalProgramInputParam.Contains("AutoSubmitSalesDate") Then
                ' "A=B=C" splits into three parts and yields New DateTime. Only the value is
                ' trimmed, so "AutoSubmitSalesDate =..." leaves a key with a trailing space that
                ' fails the match below.
                Dim arrTemp() As String = ExternalProgramInputParam.Split(CChar("="))
                ' Example: "AutoSubmitSalesDate" with no "=" splits into one part. This property
                ' then returns New DateTime while ExternalProgramInputIsAutoSubmitSales is True.
                If arrTemp.Length = 2 Then

                    ' The comparison is exact and case-sensitive on the untrimmed key.
                    ' "/AutoSubmitSalesDate=..." or " AutoSubmitSalesDate=..." therefore return
                    ' New DateTime without any message.
                    If arrTemp(0) = "AutoSubmitSalesDate" Then        'check is AutoSubmitSalesDate
                        Try
                            ' Trim removes spaces and line breaks around the value only. Format
                            ' with "{0}" returns that trimmed text unchanged.
                            Dim strDate As String = String.Format("{0}", arrTemp(1).Trim())
                            ' Exact format with invariant culture: four-digit year, two-digit
                            ' month and two-digit day, separated by hyphens.
                            dtResult = DateTime.ParseExact(strDate, "yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
                        Catch ex As Exception
                            ' The dialog appears on every read of this property while the input
                            ' stays malformed.
                            MessageBox.Show(ex.Message)
                            ' On failure the result stays at the default. A caller can tell a bad
                            ' date from a missing key only by the dialog.
                            dtResult = New DateTime
                        End Try
                    End If
                End If
            End If

            ' Either the parsed date at midnight with no time part, or New DateTime.
            Return dtResult
        End Get
    End Property

    ''' <summary>
    ''' Protected, so callers go through Instance. Every section object is created here, so the
    ''' properties are never Nothing before RefreshProperty. RefreshProperty fills these same
    ''' objects rather than replacing them, so references taken earlier see the loaded values.
    ''' </summary>
    Protected Sub New()

        ' Each object is assigned through its property setter, so every backing field is set
        ' before Instance returns. Until RefreshProperty runs, each object holds whatever its own
        ' constructor gives it.
        MyMallPellaNo = New MallPellaNo

        MyMallEmpireShoppingGallery = New MallEmpireShoppingGallery
        MyMallQueensBayMall = New MallQueensBayMall
        MyMallGurneyPlaza = New MallGurneyPlaza
        MyMallTheMines = New MallTheMines
        MyMallSungeiWangPlaza = New MallSungeiWangPlaza
        MyMallParadigmMall = New MallParadigmMall
        MyMallKLIA = New MallKLIA
        MyMallJPO = New MallJPO
        MyMallNEX = New MallNEX
        MyMallWestCoastPlaza = New MallWestCoastPlaza
        MyMallNUSentral = New MallNUSentral
        MyMallBangsarVillage = New MallBangsarVillage
        MyMallAtriaShoppingGallery = New MallAtriaShoppingGallery
        MyMallEastCoastMall = New MallEastCoastMall
        MyMallQuillCityMall = New MallQuillCityMall
        MyMalltheStarling = New MalltheStarling
        MyMallRENNOTIXCityMall = New MallRENNOTIXCityMall
        MyMallBedokMall = New MallBedokMall
        MyMallDesignVillage = New MallDesignVillage

        ' The brand outlet object is created along with the malls, so MyBrandOutletValmebex is
        ' also never Nothing before loading.
        MyBrandOutletValmebex = New BrandOutletValmebex

    End Sub

    ''' <summary>
    ''' Creates the shared object on the first call and returns the same one afterwards. Nothing is
    ''' read from the file here; RefreshProperty must run before the properties hold stored values.
    ''' </summary>
    Public Shared Function Instance() As SmartClientEmbeddedDB
        ' The first call creates the object, and every later call returns the same reference.
        ' Properties set or loaded through one caller are therefore seen by every other caller.
        If FInstance Is Nothing Then
            ' The constructor is Protected, so only this class or a derived one can call it.
            ' Outside code has to come through here.
            FInstance = New SmartClientEmbeddedDB()
        End If
        Return FInstance
    End Function


    ''' <summary>
    ''' Loads the file into the properties in a fixed order: AcApplication first, then each section
    ''' from MyMallPellaNo to MyBrandOutletValmebex. From MyMallKLIA onward, each section creates
    ''' its missing tables and writes the file before reading row 0. A full successful load writes
    ''' the file fourteen times. Running it once against an older file brings that file to the
    ''' current layout. It reads Instance().DatasetFile but fills Me, which is the same object when
    ''' called as Instance().RefreshProperty().
    ''' </summary>
    Public Sub RefreshProperty()
        ' A new data set is made on each call, so nothing from an earlier load is reused. The
        ' Finally disposes it whether loading finished or not.
        Dim MyDS As DataSet = New DataSet
        Try
            ' The file is read without a schema, so every column comes back as text, and a column
            ' exists only if some row in the file has an element for it. The whole method runs
            ' inside one Try. A failure in any section shows one message box and leaves that
            ' section and every later one with its previous values. Sections already loaded stay
            ' updated.
            MyDS.ReadXml(Instance().DatasetFile)

            ' Tables returns Nothing when the name is absent. A file without AcApplication throws
            ' at the first .Rows, and nothing at all is loaded.
            Dim dtAppConfig As DataTable = MyDS.Tables("AcApplication")
            With dtAppConfig
                ' AcApplication must have at least one row. Only row 0 is read, and any extra rows
                ' are ignored.
                Me.EnableLogFile = .Rows(0)("EnableLogFile").ToString
                Me.ProgramAppearanceSkinName = .Rows(0)("ProgramAppearanceSkinName").ToString

                ' Text only. The value is not compared with any list here.
                Me.POSProduct = .Rows(0)("POSProduct").ToString
                Me.MallNameToIntegrate = .Rows(0)("MallNameToIntegrate").ToString

                ' An older file without this column gets "Yesterday" in memory only, and nothing
                ' is added to the table. WriteProperty adds the column on the next save.
                If Not .Columns.Contains("DefaultSubmissionDay") Then 'NEW function Default Sync Sales Day 
                    Me.DefaultSubmissionDay = "Yesterday"               'NEW function Default Sync Sales Day 
                Else
                    ' An empty element gives an empty string, not "Yesterday". The fallback
                    ' applies only when the whole column is missing.
                    Me.DefaultSubmissionDay = .Rows(0)("DefaultSubmissionDay").ToString
                End If

                ' Unlike DefaultSubmissionDay, this column is added to the table itself with "N".
                ' It reaches the file through the WriteXml calls further down. WriteProperty
                ' assigns to it without checking, so it relies on this method having run against
                ' the file.
                If Not .Columns.Contains("EnableBrandOutletSalesIntegration") Then 'NEW function (Brand Outlet Integration )
                    ' Columns.Add with only a name creates a String column, and any rows after row
                    ' 0 get DBNull. These defaults reach disk only at the first WriteXml of this
                    ' method, in the MyMallKLIA section. If any of the six sections before it
                    ' throws, they stay in memory and are added again on the next load.
                    .Columns.Add("EnableBrandOutletSalesIntegration") 'NEW function (Brand Outlet Integration )
                    .Rows(0)("EnableBrandOutletSalesIntegration") = "N"
                End If
                ' The column is read after the add above, so this succeeds whether or not it came
                ' from the file.
                Me.EnableBrandOutletSalesIntegration = .Rows(0)("EnableBrandOutletSalesIntegration").ToString

                ' Same as above, with an empty name as the default.
                If Not .Columns.Contains("BrandOutletNameToIntegrate") Then 'NEW function (Brand Outlet Integration )
                    .Columns.Add("BrandOutletNameToIntegrate") 'NEW function (Brand Outlet Integration )
                    .Rows(0)("BrandOutletNameToIntegrate") = ""
                End If
                ' Readable in every case once the block above has run.
                Me.BrandOutletNameToIntegrate = .Rows(0)("BrandOutletNameToIntegrate").ToString

                ' None of the six POS values gets a default. If any of these columns is missing,
                ' this throws. The general values assigned above keep their new values, and no
                ' section is loaded.
                Me.POSDatabaseInstance = .Rows(0)("POSDatabaseInstance").ToString
                Me.POSDatabaseName = .Rows(0)("POSDatabaseName").ToString
                Me.POSDatabaseUserName = .Rows(0)("POSDatabaseUserName").ToString
                Me.POSDatabasePassword = .Rows(0)("POSDatabasePassword").ToString
                Me.POSDatabaseIsIntegratedSecurity = .Rows(0)("POSDatabaseIsIntegratedSecurity").ToString
                ' The stored connection string text is read as is.
                Me.POSDatabaseConnectionString = .Rows(0)("POSDatabaseConnectionString").ToString

            End With
            ' Only the local variable is cleared. The table, with any columns added above, stays
            ' in MyDS and is written with it later.
            dtAppConfig = Nothing


            ' The table AcMallPellaNo must already exist with a row 0 holding the six POS
            ' columns. No defaults are created for them, and a missing table or column throws, so
            ' every later section keeps its previous values.
            With Me.MyMallPellaNo
                ' Each line looks up AcMallPellaNo again by name. A missing table gives Nothing,
                ' and the first of these lines throws.
                .POSDatabaseInstance = MyDS.Tables("AcMallPellaNo").Rows(0)("POSDatabaseInstance").ToString
                .POSDatabaseName = MyDS.Tables("AcMallPellaNo").Rows(0)("POSDatabaseName").ToString
                .POSDatabaseUserName = MyDS.Tables("AcMallPellaNo").Rows(0)("POSDatabaseUserName").ToString
                .POSDatabasePassword = MyDS.Tables("AcMallPellaNo").Rows(0)("POSDatabasePassword").ToString
                .POSDatabaseIsIntegratedSecurity = MyDS.Tables("AcMallPellaNo").Rows(0)("POSDatabaseIsIntegratedSecurity").ToString
                .POSDatabaseConnectionString = MyDS.Tables("AcMallPellaNo").Rows(0)("POSDatabaseConnectionString").ToString

                ' MethodOption and AuthenticationKey are added to the same table the POS values
                ' were just read from. They must be added before the reads further down, because
                ' older files lack them.
                Dim dtMallPellaNo As DataTable = MyDS.Tables("AcMallPellaNo")

                ' Defaults are "1" and an empty key. They reach the file through the later
                ' WriteXml calls in this method. WriteProperty_MallPellaNo assigns both columns
                ' without checking, so it needs this method to have run and saved at least once.
                If Not dtMallPellaNo.Columns.Contains("MethodOption") Then
                    ' The new column is String typed, with DBNull in any row after row 0. Like the
                    ' AcApplication defaults, it is saved only once the MyMallKLIA section's
                    ' WriteXml runs.
                    dtMallPellaNo.Columns.Add("MethodOption")
                    ' "1" is stored as text. Nothing in this class interprets it.
                    dtMallPellaNo.Rows(0)("MethodOption") = "1"
                End If

                If Not dtMallPellaNo.Columns.Contains("AuthenticationKey") Then
                    dtMallPellaNo.Columns.Add("AuthenticationKey")
                    dtMallPellaNo.Rows(0)("AuthenticationKey") = ""
                End If
                ' AcceptChanges only resets row states. WriteXml writes current values either way.
                MyDS.AcceptChanges()
                ' Only the local variable is cleared. The table and its new columns stay in MyDS.
                dtMallPellaNo = Nothing

                ' Both columns were ensured just above, so these reads succeed for any file whose
                ' table has a row 0.
                .MethodOption = MyDS.Tables("AcMallPellaNo").Rows(0)("MethodOption").ToString
                .AuthenticationKey = MyDS.Tables("AcMallPellaNo").Rows(0)("AuthenticationKey").ToString

            End With

            ' Sections from here through the ParadigmMall one are never created with defaults.
            ' Each table must already be in the file with a row 0 and these columns, or the
            ' exception ends loading for all remaining sections.
            With Me.MyMallEmpireShoppingGallery
                ' Only the six POS values are loaded. Any other columns in this table are ignored.
                .POSDatabaseInstance = MyDS.Tables("AcMallEmpireShoppingGallery").Rows(0)("POSDatabaseInstance").ToString
                .POSDatabaseName = MyDS.Tables("AcMallEmpireShoppingGallery").Rows(0)("POSDatabaseName").ToString
                .POSDatabaseUserName = MyDS.Tables("AcMallEmpireShoppingGallery").Rows(0)("POSDatabaseUserName").ToString
                .POSDatabasePassword = MyDS.Tables("AcMallEmpireShoppingGallery").Rows(0)("POSDatabasePassword").ToString
                .POSDatabaseIsIntegratedSecurity = MyDS.Tables("AcMallEmpireShoppingGallery").Rows(0)("POSDatabaseIsIntegratedSecurity").ToString
                .POSDatabaseConnectionString = MyDS.Tables("AcMallEmpireShoppingGallery").Rows(0)("POSDatabaseConnectionString").ToString
            End With

            With Me.MyMallQueensBayMall
                ' Every value comes back as text, including IsUploadToFtp and MallFtpPortNo.
                ' Nothing here checks the flag or that the port is numeric.
                .TenantID = MyDS.Tables("AcMallQueensBayMall").Rows(0)("TenantID").ToString
                .FileExportDirectory = MyDS.Tables("AcMallQueensBayMall").Rows(0)("FileExportDirectory").ToString
                .IsUploadToFtp = MyDS.Tables("AcMallQueensBayMall").Rows(0)("IsUploadToFtp").ToString
                .MallFtpAddress = MyDS.Tables("AcMallQueensBayMall").Rows(0)("MallFtpAddress").ToString
                .MallFtpPortNo = MyDS.Tables("AcMallQueensBayMall").Rows(0)("MallFtpPortNo").ToString
                .MallFtpUserName = MyDS.Tables("AcMallQueensBayMall").Rows(0)("MallFtpUserName").ToString
                .MallFtpPassword = MyDS.Tables("AcMallQueensBayMall").Rows(0)("MallFtpPassword").ToString
            End With

            ' Same seven columns as the QueensBayMall section. A missing table or column stops
            ' this section and all later ones.
            With Me.MyMallGurneyPlaza
                .TenantID = MyDS.Tables("AcMallGurneyPlaza").Rows(0)("TenantID").ToString
                .FileExportDirectory = MyDS.Tables("AcMallGurneyPlaza").Rows(0)("FileExportDirectory").ToString
                .IsUploadToFtp = MyDS.Tables("AcMallGurneyPlaza").Rows(0)("IsUploadToFtp").ToString
                .MallFtpAddress = MyDS.Tables("AcMallGurneyPlaza").Rows(0)("MallFtpAddress").ToString
                .MallFtpPortNo = MyDS.Tables("AcMallGurneyPlaza").Rows(0)("MallFtpPortNo").ToString
                .MallFtpUserName = MyDS.Tables("AcMallGurneyPlaza").Rows(0)("MallFtpUserName").ToString
                .MallFtpPassword = MyDS.Tables("AcMallGurneyPlaza").Rows(0)("MallFtpPassword").ToString
            End With

            ' Same seven reads, from AcMallTheMines.
            With Me.MyMallTheMines
                .TenantID = MyDS.Tables("AcMallTheMines").Rows(0)("TenantID").ToString
                .FileExportDirectory = MyDS.Tables("AcMallTheMines").Rows(0)("FileExportDirectory").ToString
                .IsUploadToFtp = MyDS.Tables("AcMallTheMines").Rows(0)("IsUploadToFtp").ToString
                .MallFtpAddress = MyDS.Tables("AcMallTheMines").Rows(0)("MallFtpAddress").ToString
                .MallFtpPortNo = MyDS.Tables("AcMallTheMines").Rows(0)("MallFtpPortNo").ToString
                .MallFtpUserName = MyDS.Tables("AcMallTheMines").Rows(0)("MallFtpUserName").ToString
                .MallFtpPassword = MyDS.Tables("AcMallTheMines").Rows(0)("MallFtpPassword").ToString
            End With

            ' Same seven reads, from AcMallSungeiWangPlaza.
            With Me.MyMallSungeiWangPlaza
                .TenantID = MyDS.Tables("AcMallSungeiWangPlaza").Rows(0)("TenantID").ToString
                .FileExportDirectory = MyDS.Tables("AcMallSungeiWangPlaza").Rows(0)("FileExportDirectory").ToString
                .IsUploadToFtp = MyDS.Tables("AcMallSungeiWangPlaza").Rows(0)("IsUploadToFtp").ToString
                .MallFtpAddress = MyDS.Tables("AcMallSungeiWangPlaza").Rows(0)("MallFtpAddress").ToString
                .MallFtpPortNo = MyDS.Tables("AcMallSungeiWangPlaza").Rows(0)("MallFtpPortNo").ToString
                .MallFtpUserName = MyDS.Tables("AcMallSungeiWangPlaza").Rows(0)("MallFtpUserName").ToString
                .MallFtpPassword = MyDS.Tables("AcMallSungeiWangPlaza").Rows(0)("MallFtpPassword").ToString
            End With

            With Me.MyMallParadigmMall
                ' Only two columns are read. The FTP columns of the sections above are not part of
                ' this one.
                .TenantID = MyDS.Tables("AcMallParadigmMall").Rows(0)("TenantID").ToString
                .FileExportDirectory = MyDS.Tables("AcMallParadigmMall").Rows(0)("FileExportDirectory").ToString
            End With

            With Me.MyMallKLIA
                ' The section is created with one default row only when the table is absent. An
                ' existing table keeps its values and is never overwritten here. The table name
                ' ends in 2 although the property name does not, and WriteProperty_MallKLIA writes
                ' to the same table.
                If MyDS.Tables.IndexOf("AcMallKLIA2") < 0 Then
                    ' A new table whose columns are all String. Values read from it below are
                    ' text, just like values from a table inferred from the file.
                    Dim dtMall As New DataTable("AcMallKLIA2")
                    dtMall.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("TenantID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("FileExportDirectory", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("IsUploadToFtp", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpAddress", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpPortNo", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpUserName", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpPassword", Type.GetType("System.String")))

                    ' NewRow gives a detached row with the table's columns. It joins the table
                    ' only at Rows.Add.
                    Dim row As DataRow = dtMall.NewRow
                    row("AcApplicationID") = "1"
                    ' Default tenant text. It stays in the file until WriteProperty_MallKLIA saves
                    ' another value.
                    row("TenantID") = "tenant_01"
                    ' The folder path is only stored. No directory is created or checked here.
                    row("FileExportDirectory") = "C:\gatewaysales"
                    row("IsUploadToFtp") = "N"
                    ' Optional values get an empty string rather than being left unset. WriteXml
                    ' writes no element for an unset cell, and a column with no element anywhere
                    ' in the file is missing after the next ReadXml. The Rows(0)(name) reads below
                    ' would then throw.
                    row("MallFtpAddress") = ""
                    ' Port is kept as text. "21" is the standard FTP port.
                    row("MallFtpPortNo") = "21"
                    row("MallFtpUserName") = ""
                    row("MallFtpPassword") = ""
                    dtMall.Rows.Add(row)
                    dtMall.AcceptChanges()
                    ' Tables.Add throws if MyDS already has a table with this name. The IndexOf
                    ' check above makes sure it does not.
                    MyDS.Tables.Add(dtMall)


                    MyDS.AcceptChanges()
                End If
                ' The registration table is created with no rows. WriteXml writes nothing for a
                ' table without rows, so if nothing is registered the table is absent from the
                ' file at the next ReadXml. This block then creates it again, which is why the
                ' IndexOf check runs on every load and not just the first.
                If MyDS.Tables.IndexOf("AcMallKLIA2PosReg") < 0 Then
                    ' Same nine String columns as every other registration table created in this
                    ' class.
                    Dim dtMallPosReg As New DataTable("AcMallKLIA2PosReg")
                    dtMallPosReg.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDescription", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseInstance", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseName", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseUserName", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabasePassword", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseIsIntegratedSecurity", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseConnectionString", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("Status", Type.GetType("System.String")))
                    MyDS.Tables.Add(dtMallPosReg)
                    MyDS.AcceptChanges()
                End If
                ' The whole data set goes back to the file here. That includes sections and
                ' columns added earlier in this method, such as the AcApplication columns given
                ' defaults above, so they reach disk even if a later section throws. Later
                ' sections write the file again with everything added up to that point.
                MyDS.WriteXml(Instance().DatasetFile)

                ' For a table created just above, row 0 is the default row added there.
                .TenantID = MyDS.Tables("AcMallKLIA2").Rows(0)("TenantID").ToString
                .FileExportDirectory = MyDS.Tables("AcMallKLIA2").Rows(0)("FileExportDirectory").ToString
                .IsUploadToFtp = MyDS.Tables("AcMallKLIA2").Rows(0)("IsUploadToFtp").ToString
                .MallFtpAddress = MyDS.Tables("AcMallKLIA2").Rows(0)("MallFtpAddress").ToString
                .MallFtpPortNo = MyDS.Tables("AcMallKLIA2").Rows(0)("MallFtpPortNo").ToString
                .MallFtpUserName = MyDS.Tables("AcMallKLIA2").Rows(0)("MallFtpUserName").ToString
                .MallFtpPassword = MyDS.Tables("AcMallKLIA2").Rows(0)("MallFtpPassword").ToString

                ' Clone copies the schema only, so MallPosReg starts with no rows and is filled by
                ' the next call. It is a separate table, not part of MyDS, so it stays in use
                ' after MyDS is disposed in the Finally.
                .MallPosReg = MyDS.Tables("AcMallKLIA2PosReg").Clone
                ' The stored registration rows are copied into the section's own table. Edits to
                ' MallPosReg after loading stay in memory until WriteProperty_MallKLIA saves them.
                SmartLib.DBCopyDataTableToDataTableWithColumnExists(MyDS.Tables("AcMallKLIA2PosReg"), .MallPosReg)
            End With

            With Me.MyMallJPO
                ' Created with one default row only when the file has no AcMallJPO table. An
                ' existing table is left as it is.
                If MyDS.Tables.IndexOf("AcMallJPO") < 0 Then
                    Dim dtMall As New DataTable("AcMallJPO")
                    dtMall.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("TenantID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("FileExportDirectory", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("IsUploadToFtp", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpAddress", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpPortNo", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpUserName", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpPassword", Type.GetType("System.String")))

                    Dim row As DataRow = dtMall.NewRow
                    row("AcApplicationID") = "1"
                    row("TenantID") = "tenant_01"
                    ' Default export folder text, only stored here.
                    row("FileExportDirectory") = "C:\Data"
                    row("IsUploadToFtp") = "N"
                    row("MallFtpAddress") = ""
                    ' This section's port text defaults to 22, while most other Ftp-named sections
                    ' default to 21.
                    row("MallFtpPortNo") = "22"
                    row("MallFtpUserName") = ""
                    row("MallFtpPassword") = ""
                    dtMall.Rows.Add(row)
                    dtMall.AcceptChanges()
                    MyDS.Tables.Add(dtMall)
                    MyDS.AcceptChanges()
                End If


                With MyDS.Tables("AcMallJPO")
                    ' Files made before this column existed get it here. A table just created
                    ' above lacks it too, so new files also start with "JPOTenants".
                    ' WriteProperty_MallJPO assigns this column without checking.
                    If Not .Columns.Contains("MallFtpRemotePath") Then
                        ' Added as a String column. On an existing table the stored rows are kept,
                        ' and row 0 gets the default just below.
                        .Columns.Add("MallFtpRemotePath")
                        ' Rows after row 0, if any, get DBNull in this column.
                        .Rows(0)("MallFtpRemotePath") = "JPOTenants"
                        MyDS.AcceptChanges()
                    End If
                End With

                ' Saves the added JPO table or column before the values are read back.
                MyDS.WriteXml(Instance().DatasetFile)

                .TenantID = MyDS.Tables("AcMallJPO").Rows(0)("TenantID").ToString
                .FileExportDirectory = MyDS.Tables("AcMallJPO").Rows(0)("FileExportDirectory").ToString
                .IsUploadToFtp = MyDS.Tables("AcMallJPO").Rows(0)("IsUploadToFtp").ToString
                .MallFtpAddress = MyDS.Tables("AcMallJPO").Rows(0)("MallFtpAddress").ToString
                .MallFtpPortNo = MyDS.Tables("AcMallJPO").Rows(0)("MallFtpPortNo").ToString
                .MallFtpUserName = MyDS.Tables("AcMallJPO").Rows(0)("MallFtpUserName").ToString
                .MallFtpPassword = MyDS.Tables("AcMallJPO").Rows(0)("MallFtpPassword").ToString
                ' Readable for every file, because the column was ensured above.
                .MallFtpRemotePath = MyDS.Tables("AcMallJPO").Rows(0)("MallFtpRemotePath").ToString
            End With

            With Me.MyMallNEX

                ' Same pattern as above: one default row only when the table is missing, plus an
                ' empty registration table.
                If MyDS.Tables.IndexOf("AcMallNEX") < 0 Then
                    Dim dtMall As New DataTable("AcMallNEX")
                    dtMall.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("TenantID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("FileExportDirectory", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("IsUploadToFtp", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpAddress", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpPortNo", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpUserName", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpPassword", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("AutoRunningNo", Type.GetType("System.String")))

                    Dim row As DataRow = dtMall.NewRow
                    row("AcApplicationID") = "1"
                    row("TenantID") = "tenant_01"
                    ' Default export folder for this section. Only the text is stored.
                    row("FileExportDirectory") = "C:\POSDataNEX"
                    row("IsUploadToFtp") = "N"
                    row("MallFtpAddress") = ""
                    row("MallFtpPortNo") = "21"
                    row("MallFtpUserName") = ""
                    row("MallFtpPassword") = ""
                    ' AutoRunningNo is stored as text starting at "0". No arithmetic is done on it
                    ' here.
                    row("AutoRunningNo") = "0"
                    dtMall.Rows.Add(row)
                    dtMall.AcceptChanges()
                    MyDS.Tables.Add(dtMall)
                    MyDS.AcceptChanges()
                End If
                ' The registration table is checked apart from the settings table. A file that has
                ' settings but no registration rows still gets an empty table here.
                If MyDS.Tables.IndexOf("AcMallNEXPosReg") < 0 Then
                    Dim dtMallPosReg As New DataTable("AcMallNEXPosReg")
                    dtMallPosReg.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDescription", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseInstance", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseName", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseUserName", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabasePassword", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseIsIntegratedSecurity", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseConnectionString", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("Status", Type.GetType("System.String")))
                    MyDS.Tables.Add(dtMallPosReg)
                    MyDS.AcceptChanges()
                End If
                ' The file is rewritten after each section's defaults, so one load can write it
                ' many times. Each write carries all changes made so far.
                MyDS.WriteXml(Instance().DatasetFile)

                .TenantID = MyDS.Tables("AcMallNEX").Rows(0)("TenantID").ToString
                .FileExportDirectory = MyDS.Tables("AcMallNEX").Rows(0)("FileExportDirectory").ToString
                .IsUploadToFtp = MyDS.Tables("AcMallNEX").Rows(0)("IsUploadToFtp").ToString
                .MallFtpAddress = MyDS.Tables("AcMallNEX").Rows(0)("MallFtpAddress").ToString
                .MallFtpPortNo = MyDS.Tables("AcMallNEX").Rows(0)("MallFtpPortNo").ToString
                .MallFtpUserName = MyDS.Tables("AcMallNEX").Rows(0)("MallFtpUserName").ToString
                .MallFtpPassword = MyDS.Tables("AcMallNEX").Rows(0)("MallFtpPassword").ToString
                ' Read into the object here. No write method in this class stores it back, so the
                ' file value stays until something else changes it.
                .AutoRunningNo = MyDS.Tables("AcMallNEX").Rows(0)("AutoRunningNo").ToString

                .MallPosReg = MyDS.Tables("AcMallNEXPosReg").Clone
                ' Edits to MallPosReg stay in memory until WriteProperty_MallNEX replaces the
                ' stored rows with them.
                SmartLib.DBCopyDataTableToDataTableWithColumnExists(MyDS.Tables("AcMallNEXPosReg"), .MallPosReg)
            End With

            With Me.MyMallWestCoastPlaza
                ' Created with one default row only when the table is missing. This section has no
                ' registration table.
                If MyDS.Tables.IndexOf("AcMallWestCoastPlaza") < 0 Then
                    Dim dtMall As New DataTable("AcMallWestCoastPlaza")
                    dtMall.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("TenantID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("FileExportDirectory", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("IsUploadToFtp", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpAddress", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpPortNo", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpUserName", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpPassword", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("AutoRunningNo", Type.GetType("System.String")))

                    Dim row As DataRow = dtMall.NewRow
                    row("AcApplicationID") = "1"
                    row("TenantID") = "tenant_01"
                    ' Default export folder for this section, stored as text only.
                    row("FileExportDirectory") = "C:\POSDataWestCoastPlaza"
                    row("IsUploadToFtp") = "N"
                    row("MallFtpAddress") = ""
                    row("MallFtpPortNo") = "21"
                    row("MallFtpUserName") = ""
                    row("MallFtpPassword") = ""
                    ' Text "0", the same starting value as the NEX section.
                    row("AutoRunningNo") = "0"
                    dtMall.Rows.Add(row)
                    dtMall.AcceptChanges()
                    MyDS.Tables.Add(dtMall)
                    MyDS.AcceptChanges()
                End If
                ' If nothing was added above, this still rewrites the file, with the values just
                ' read.
                MyDS.WriteXml(Instance().DatasetFile)

                .TenantID = MyDS.Tables("AcMallWestCoastPlaza").Rows(0)("TenantID").ToString
                .FileExportDirectory = MyDS.Tables("AcMallWestCoastPlaza").Rows(0)("FileExportDirectory").ToString
                .IsUploadToFtp = MyDS.Tables("AcMallWestCoastPlaza").Rows(0)("IsUploadToFtp").ToString
                .MallFtpAddress = MyDS.Tables("AcMallWestCoastPlaza").Rows(0)("MallFtpAddress").ToString
                .MallFtpPortNo = MyDS.Tables("AcMallWestCoastPlaza").Rows(0)("MallFtpPortNo").ToString
                .MallFtpUserName = MyDS.Tables("AcMallWestCoastPlaza").Rows(0)("MallFtpUserName").ToString
                .MallFtpPassword = MyDS.Tables("AcMallWestCoastPlaza").Rows(0)("MallFtpPassword").ToString
                .AutoRunningNo = MyDS.Tables("AcMallWestCoastPlaza").Rows(0)("AutoRunningNo").ToString
            End With

            With Me.MyMallNUSentral
                ' Same pattern: one default row plus an empty registration table when either is
                ' missing.
                If MyDS.Tables.IndexOf("AcMallNUSentral") < 0 Then
                    Dim dtMall As New DataTable("AcMallNUSentral")
                    dtMall.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("TenantID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("FileExportDirectory", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("IsUploadToFtp", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpAddress", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpPortNo", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpUserName", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpPassword", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("AutoRunningNo", Type.GetType("System.String")))

                    Dim row As DataRow = dtMall.NewRow
                    row("AcApplicationID") = "1"
                    row("TenantID") = "tenant_01"
                    ' Same default folder text as the MalltheStarling section.
                    row("FileExportDirectory") = "C:\INTERFACE"
                    row("IsUploadToFtp") = "N"
                    row("MallFtpAddress") = ""
                    row("MallFtpPortNo") = "21"
                    row("MallFtpUserName") = ""
                    row("MallFtpPassword") = ""
                    row("AutoRunningNo") = "0"
                    dtMall.Rows.Add(row)
                    dtMall.AcceptChanges()
                    MyDS.Tables.Add(dtMall)
                    MyDS.AcceptChanges()
                End If
                If MyDS.Tables.IndexOf("AcMallNUSentralPosReg") < 0 Then
                    Dim dtMallPosReg As New DataTable("AcMallNUSentralPosReg")
                    dtMallPosReg.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDescription", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseInstance", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseName", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseUserName", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabasePassword", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseIsIntegratedSecurity", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseConnectionString", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("Status", Type.GetType("System.String")))
                    MyDS.Tables.Add(dtMallPosReg)
                    MyDS.AcceptChanges()
                End If
                ' Persists any table created above before row 0 is read.
                MyDS.WriteXml(Instance().DatasetFile)

                .TenantID = MyDS.Tables("AcMallNUSentral").Rows(0)("TenantID").ToString
                .FileExportDirectory = MyDS.Tables("AcMallNUSentral").Rows(0)("FileExportDirectory").ToString
                .IsUploadToFtp = MyDS.Tables("AcMallNUSentral").Rows(0)("IsUploadToFtp").ToString
                .MallFtpAddress = MyDS.Tables("AcMallNUSentral").Rows(0)("MallFtpAddress").ToString
                .MallFtpPortNo = MyDS.Tables("AcMallNUSentral").Rows(0)("MallFtpPortNo").ToString
                .MallFtpUserName = MyDS.Tables("AcMallNUSentral").Rows(0)("MallFtpUserName").ToString
                .MallFtpPassword = MyDS.Tables("AcMallNUSentral").Rows(0)("MallFtpPassword").ToString
                ' WriteProperty_MallNUSentral does not write AutoRunningNo back. A value changed
                ' on the object is lost at the next load.
                .AutoRunningNo = MyDS.Tables("AcMallNUSentral").Rows(0)("AutoRunningNo").ToString

                .MallPosReg = MyDS.Tables("AcMallNUSentralPosReg").Clone
                ' Edits to MallPosReg stay in memory until WriteProperty_MallNUSentral saves them.
                SmartLib.DBCopyDataTableToDataTableWithColumnExists(MyDS.Tables("AcMallNUSentralPosReg"), .MallPosReg)
            End With

            With Me.MyMallBangsarVillage
                ' These tables are created without an AcApplicationID column, unlike the sections
                ' above. Nothing in this class reads that column.
                If MyDS.Tables.IndexOf("AcMallBangsarVillage") < 0 Then
                    Dim dtMall As New DataTable("AcMallBangsarVillage")
                    dtMall.Columns.Add(New DataColumn("TenantID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("FileExportDirectory", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("IsUploadToFtp", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpAddress", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpPortNo", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpUserName", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpPassword", Type.GetType("System.String")))

                    Dim row As DataRow = dtMall.NewRow
                    ' This default tenant text starts with a capital T, unlike the "tenant_01"
                    ' default of several other sections.
                    row("TenantID") = "Tenant_01"
                    ' Default folder text only. Nothing here creates the directory.
                    row("FileExportDirectory") = "C:\BVSales"
                    row("IsUploadToFtp") = "N"
                    row("MallFtpAddress") = ""
                    row("MallFtpPortNo") = "21"
                    row("MallFtpUserName") = ""
                    row("MallFtpPassword") = ""
                    dtMall.Rows.Add(row)
                    dtMall.AcceptChanges()
                    MyDS.Tables.Add(dtMall)
                    MyDS.AcceptChanges()
                End If
                ' Persists a newly created table before row 0 is read.
                MyDS.WriteXml(Instance().DatasetFile)

                ' For a new table, these read the defaults set above. Otherwise they read the
                ' stored values.
                .TenantID = MyDS.Tables("AcMallBangsarVillage").Rows(0)("TenantID").ToString
                .FileExportDirectory = MyDS.Tables("AcMallBangsarVillage").Rows(0)("FileExportDirectory").ToString
                .IsUploadToFtp = MyDS.Tables("AcMallBangsarVillage").Rows(0)("IsUploadToFtp").ToString
                .MallFtpAddress = MyDS.Tables("AcMallBangsarVillage").Rows(0)("MallFtpAddress").ToString
                .MallFtpPortNo = MyDS.Tables("AcMallBangsarVillage").Rows(0)("MallFtpPortNo").ToString
                .MallFtpUserName = MyDS.Tables("AcMallBangsarVillage").Rows(0)("MallFtpUserName").ToString
                .MallFtpPassword = MyDS.Tables("AcMallBangsarVillage").Rows(0)("MallFtpPassword").ToString
            End With


            With Me.MyMallAtriaShoppingGallery
                ' Same shape as the section above, with its own export folder.
                If MyDS.Tables.IndexOf("AcMallAtriaShoppingGallery") < 0 Then
                    Dim dtMall As New DataTable("AcMallAtriaShoppingGallery")
                    dtMall.Columns.Add(New DataColumn("TenantID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("FileExportDirectory", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("IsUploadToFtp", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpAddress", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpPortNo", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpUserName", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpPassword", Type.GetType("System.String")))

                    Dim row As DataRow = dtMall.NewRow
                    row("TenantID") = "Tenant_01"
                    ' Default export folder for this section, only stored.
                    row("FileExportDirectory") = "C:\AtriaSales"
                    row("IsUploadToFtp") = "N"
                    row("MallFtpAddress") = ""
                    row("MallFtpPortNo") = "21"
                    row("MallFtpUserName") = ""
                    row("MallFtpPassword") = ""
                    dtMall.Rows.Add(row)
                    dtMall.AcceptChanges()
                    MyDS.Tables.Add(dtMall)
                    MyDS.AcceptChanges()
                End If
                ' This rewrites the file even when the table already existed and nothing was
                ' added.
                MyDS.WriteXml(Instance().DatasetFile)

                .TenantID = MyDS.Tables("AcMallAtriaShoppingGallery").Rows(0)("TenantID").ToString
                .FileExportDirectory = MyDS.Tables("AcMallAtriaShoppingGallery").Rows(0)("FileExportDirectory").ToString
                .IsUploadToFtp = MyDS.Tables("AcMallAtriaShoppingGallery").Rows(0)("IsUploadToFtp").ToString
                .MallFtpAddress = MyDS.Tables("AcMallAtriaShoppingGallery").Rows(0)("MallFtpAddress").ToString
                .MallFtpPortNo = MyDS.Tables("AcMallAtriaShoppingGallery").Rows(0)("MallFtpPortNo").ToString
                .MallFtpUserName = MyDS.Tables("AcMallAtriaShoppingGallery").Rows(0)("MallFtpUserName").ToString
                .MallFtpPassword = MyDS.Tables("AcMallAtriaShoppingGallery").Rows(0)("MallFtpPassword").ToString
            End With

            With Me.MyMallEastCoastMall
                ' Created with AutoRunningNo when the table is missing. Files made earlier keep
                ' whatever columns they already have.
                If MyDS.Tables.IndexOf("AcMallEastCoastMall") < 0 Then
                    Dim dtMall As New DataTable("AcMallEastCoastMall")
                    dtMall.Columns.Add(New DataColumn("TenantID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("FileExportDirectory", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("IsUploadToFtp", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpAddress", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpPortNo", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpUserName", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpPassword", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("AutoRunningNo", Type.GetType("System.String")))

                    Dim row As DataRow = dtMall.NewRow
                    ' A tenant default made only of digits and kept as text, unlike "tenant_01" in
                    ' other sections.
                    row("TenantID") = "1234567"
                    row("FileExportDirectory") = "C:\EastCoastMallSales"
                    row("IsUploadToFtp") = "N"
                    row("MallFtpAddress") = ""
                    row("MallFtpPortNo") = "21"
                    row("MallFtpUserName") = ""
                    row("MallFtpPassword") = ""
                    ' AutoRunningNo starts empty for this section, not "0", so readers of it must
                    ' accept an empty string.
                    row("AutoRunningNo") = ""
                    dtMall.Rows.Add(row)
                    dtMall.AcceptChanges()
                    MyDS.Tables.Add(dtMall)
                    MyDS.AcceptChanges()
                End If
                MyDS.WriteXml(Instance().DatasetFile)

                .TenantID = MyDS.Tables("AcMallEastCoastMall").Rows(0)("TenantID").ToString
                .FileExportDirectory = MyDS.Tables("AcMallEastCoastMall").Rows(0)("FileExportDirectory").ToString
                .IsUploadToFtp = MyDS.Tables("AcMallEastCoastMall").Rows(0)("IsUploadToFtp").ToString
                .MallFtpAddress = MyDS.Tables("AcMallEastCoastMall").Rows(0)("MallFtpAddress").ToString
                .MallFtpPortNo = MyDS.Tables("AcMallEastCoastMall").Rows(0)("MallFtpPortNo").ToString
                .MallFtpUserName = MyDS.Tables("AcMallEastCoastMall").Rows(0)("MallFtpUserName").ToString
                .MallFtpPassword = MyDS.Tables("AcMallEastCoastMall").Rows(0)("MallFtpPassword").ToString
                ' WriteProperty_MallEastCoastMall does not write this column. No save method in
                ' this class changes the stored value.
                .AutoRunningNo = MyDS.Tables("AcMallEastCoastMall").Rows(0)("AutoRunningNo").ToString
            End With

            With Me.MyMallQuillCityMall
                ' Same shape as the sections above, with no AutoRunningNo column.
                If MyDS.Tables.IndexOf("AcMallQuillCityMall") < 0 Then
                    Dim dtMall As New DataTable("AcMallQuillCityMall")
                    dtMall.Columns.Add(New DataColumn("TenantID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("FileExportDirectory", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("IsUploadToFtp", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpAddress", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpPortNo", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpUserName", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpPassword", Type.GetType("System.String")))

                    Dim row As DataRow = dtMall.NewRow
                    row("TenantID") = "tenant_01"
                    row("FileExportDirectory") = "C:\QuillCityMallSales"
                    row("IsUploadToFtp") = "N"
                    row("MallFtpAddress") = ""
                    row("MallFtpPortNo") = "21"
                    row("MallFtpUserName") = ""
                    row("MallFtpPassword") = ""
                    dtMall.Rows.Add(row)
                    dtMall.AcceptChanges()
                    MyDS.Tables.Add(dtMall)
                    MyDS.AcceptChanges()
                End If
                ' This rewrites the file even when nothing was added for this section.
                MyDS.WriteXml(Instance().DatasetFile)

                .TenantID = MyDS.Tables("AcMallQuillCityMall").Rows(0)("TenantID").ToString
                .FileExportDirectory = MyDS.Tables("AcMallQuillCityMall").Rows(0)("FileExportDirectory").ToString
                .IsUploadToFtp = MyDS.Tables("AcMallQuillCityMall").Rows(0)("IsUploadToFtp").ToString
                .MallFtpAddress = MyDS.Tables("AcMallQuillCityMall").Rows(0)("MallFtpAddress").ToString
                .MallFtpPortNo = MyDS.Tables("AcMallQuillCityMall").Rows(0)("MallFtpPortNo").ToString
                .MallFtpUserName = MyDS.Tables("AcMallQuillCityMall").Rows(0)("MallFtpUserName").ToString
                .MallFtpPassword = MyDS.Tables("AcMallQuillCityMall").Rows(0)("MallFtpPassword").ToString
            End With

            With Me.MyMalltheStarling
                ' Created with a typed date column and an empty registration table when either is
                ' missing.
                If MyDS.Tables.IndexOf("AcMalltheStarling") < 0 Then
                    Dim dtMall As New DataTable("AcMalltheStarling")
                    dtMall.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("TenantID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("FileExportDirectory", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("IsUploadToFtp", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpAddress", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpPortNo", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpUserName", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpPassword", Type.GetType("System.String")))
                    ' Only a freshly created table holds this column as DateTime. After a
                    ' schema-less round trip through the file it is inferred as text like every
                    ' other column.
                    dtMall.Columns.Add(New DataColumn("SalesSubmissionEffectiveDate", Type.GetType("System.DateTime")))


                    Dim row As DataRow = dtMall.NewRow
                    row("AcApplicationID") = "1"
                    row("TenantID") = "tenant_01"
                    ' Same default folder text as the NUSentral section.
                    row("FileExportDirectory") = "C:\INTERFACE"
                    row("IsUploadToFtp") = "N"
                    row("MallFtpAddress") = ""
                    row("MallFtpPortNo") = "21"
                    row("MallFtpUserName") = ""
                    row("MallFtpPassword") = ""
                    ' The default is held as a DateTime value in the new DateTime column until the
                    ' file is written and read back.
                    row("SalesSubmissionEffectiveDate") = New DateTime(2016, 1, 1)
                    dtMall.Rows.Add(row)
                    dtMall.AcceptChanges()
                    MyDS.Tables.Add(dtMall)
                    MyDS.AcceptChanges()
                End If
                If MyDS.Tables.IndexOf("AcMalltheStarlingPosReg") < 0 Then
                    Dim dtMallPosReg As New DataTable("AcMalltheStarlingPosReg")
                    dtMallPosReg.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDescription", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseInstance", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseName", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseUserName", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabasePassword", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseIsIntegratedSecurity", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseConnectionString", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("Status", Type.GetType("System.String")))
                    MyDS.Tables.Add(dtMallPosReg)
                    MyDS.AcceptChanges()
                End If
                ' The first save after the table is created writes the DateTime value as text. The
                ' next ReadXml then sees that column as text.
                MyDS.WriteXml(Instance().DatasetFile)

                .TenantID = MyDS.Tables("AcMalltheStarling").Rows(0)("TenantID").ToString
                .FileExportDirectory = MyDS.Tables("AcMalltheStarling").Rows(0)("FileExportDirectory").ToString
                .IsUploadToFtp = MyDS.Tables("AcMalltheStarling").Rows(0)("IsUploadToFtp").ToString
                .MallFtpAddress = MyDS.Tables("AcMalltheStarling").Rows(0)("MallFtpAddress").ToString
                .MallFtpPortNo = MyDS.Tables("AcMalltheStarling").Rows(0)("MallFtpPortNo").ToString
                .MallFtpUserName = MyDS.Tables("AcMalltheStarling").Rows(0)("MallFtpUserName").ToString
                .MallFtpPassword = MyDS.Tables("AcMalltheStarling").Rows(0)("MallFtpPassword").ToString
                ' Once the file has been written and reread, this column is text, so
                ' Convert.ToDateTime parses the stored string. An empty or missing value throws,
                ' which stops loading of this section and every section after it.
                .SalesSubmissionEffectiveDate = Convert.ToDateTime(MyDS.Tables("AcMalltheStarling").Rows(0)("SalesSubmissionEffectiveDate"))

                ' Same Clone and copy as for the other registration tables. The in-memory table is
                ' separate from MyDS.
                .MallPosReg = MyDS.Tables("AcMalltheStarlingPosReg").Clone
                ' Edits to MallPosReg stay in memory until WriteProperty_MalltheStarling saves
                ' them.
                SmartLib.DBCopyDataTableToDataTableWithColumnExists(MyDS.Tables("AcMalltheStarlingPosReg"), .MallPosReg)
            End With

            With Me.MyMallRENNOTIXCityMall
                If MyDS.Tables.IndexOf("AcMallRENNOTIXCityMall") < 0 Then
                    Dim dtMall As New DataTable("AcMallRENNOTIXCityMall")
                    dtMall.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("TenantID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("FileExportDirectory", Type.GetType("System.String")))
                    ' This section uses SFtp column names. They are distinct columns from the Ftp
                    ' ones of other sections, and the object exposes them under the SFtp names.
                    dtMall.Columns.Add(New DataColumn("IsUploadToSFtp", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallSFtpAddress", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallSFtpPortNo", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallSFtpUserName", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallSFtpPassword", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallSFtpRemotePath", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("AutoRunningNo", Type.GetType("System.String")))

                    Dim row As DataRow = dtMall.NewRow
                    row("AcApplicationID") = "1"
                    ' Digit-only tenant default stored as text.
                    row("TenantID") = "12345678"
                    row("FileExportDirectory") = "C:\POSDataRENNOTIXCityMall"
                    row("IsUploadToSFtp") = "N"
                    row("MallSFtpAddress") = ""
                    ' "22" is the standard SSH/SFTP port, kept as text.
                    row("MallSFtpPortNo") = "22"
                    row("MallSFtpUserName") = ""
                    row("MallSFtpPassword") = ""
                    ' An empty remote path is stored as "" so the column survives the next read.
                    row("MallSFtpRemotePath") = ""
                    ' "0" as text, as in the NEX and WestCoastPlaza sections.
                    row("AutoRunningNo") = "0"
                    dtMall.Rows.Add(row)
                    dtMall.AcceptChanges()
                    MyDS.Tables.Add(dtMall)
                    MyDS.AcceptChanges()
                End If
                If MyDS.Tables.IndexOf("AcMallRENNOTIXCityMallPosReg") < 0 Then
                    Dim dtMallPosReg As New DataTable("AcMallRENNOTIXCityMallPosReg")
                    dtMallPosReg.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDescription", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseInstance", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseName", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseUserName", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabasePassword", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseIsIntegratedSecurity", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseConnectionString", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("Status", Type.GetType("System.String")))
                    MyDS.Tables.Add(dtMallPosReg)
                    MyDS.AcceptChanges()
                End If
                ' Saves any tables created above before row 0 is read.
                MyDS.WriteXml(Instance().DatasetFile)

                .TenantID = MyDS.Tables("AcMallRENNOTIXCityMall").Rows(0)("TenantID").ToString
                .FileExportDirectory = MyDS.Tables("AcMallRENNOTIXCityMall").Rows(0)("FileExportDirectory").ToString
                .IsUploadToSFtp = MyDS.Tables("AcMallRENNOTIXCityMall").Rows(0)("IsUploadToSFtp").ToString
                .MallSFtpAddress = MyDS.Tables("AcMallRENNOTIXCityMall").Rows(0)("MallSFtpAddress").ToString
                .MallSFtpPortNo = MyDS.Tables("AcMallRENNOTIXCityMall").Rows(0)("MallSFtpPortNo").ToString
                .MallSFtpUserName = MyDS.Tables("AcMallRENNOTIXCityMall").Rows(0)("MallSFtpUserName").ToString
                .MallSFtpPassword = MyDS.Tables("AcMallRENNOTIXCityMall").Rows(0)("MallSFtpPassword").ToString
                ' Empty for a newly created table, so an empty string is returned.
                .MallSFtpRemotePath = MyDS.Tables("AcMallRENNOTIXCityMall").Rows(0)("MallSFtpRemotePath").ToString
                .AutoRunningNo = MyDS.Tables("AcMallRENNOTIXCityMall").Rows(0)("AutoRunningNo").ToString

                .MallPosReg = MyDS.Tables("AcMallRENNOTIXCityMallPosReg").Clone
                ' Edits stay in memory until WriteProperty_MallRENNOTIXCityMall replaces the
                ' stored registration rows.
                SmartLib.DBCopyDataTableToDataTableWithColumnExists(MyDS.Tables("AcMallRENNOTIXCityMallPosReg"), .MallPosReg)

            End With

            With Me.MyMallBedokMall
                ' Same pattern: one default row plus an empty registration table when either is
                ' missing.
                If MyDS.Tables.IndexOf("AcMallBedokMall") < 0 Then
                    Dim dtMall As New DataTable("AcMallBedokMall")
                    dtMall.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("TenantID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("FileExportDirectory", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("IsUploadToFtp", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpAddress", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpPortNo", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpUserName", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallFtpPassword", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("AutoRunningNo", Type.GetType("System.String")))

                    Dim row As DataRow = dtMall.NewRow
                    row("AcApplicationID") = "1"
                    ' Same digit-only tenant default as the EastCoastMall section.
                    row("TenantID") = "1234567"
                    row("FileExportDirectory") = "C:\POSDataBedokMall"
                    row("IsUploadToFtp") = "N"
                    row("MallFtpAddress") = ""
                    row("MallFtpPortNo") = "21"
                    row("MallFtpUserName") = ""
                    row("MallFtpPassword") = ""
                    row("AutoRunningNo") = "0"
                    dtMall.Rows.Add(row)
                    dtMall.AcceptChanges()
                    MyDS.Tables.Add(dtMall)
                    MyDS.AcceptChanges()
                End If
                If MyDS.Tables.IndexOf("AcMallBedokMallPosReg") < 0 Then
                    Dim dtMallPosReg As New DataTable("AcMallBedokMallPosReg")
                    dtMallPosReg.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDescription", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseInstance", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseName", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseUserName", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabasePassword", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseIsIntegratedSecurity", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseConnectionString", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("Status", Type.GetType("System.String")))
                    MyDS.Tables.Add(dtMallPosReg)
                    MyDS.AcceptChanges()
                End If
                ' Saves any tables created above before row 0 is read.
                MyDS.WriteXml(Instance().DatasetFile)

                .TenantID = MyDS.Tables("AcMallBedokMall").Rows(0)("TenantID").ToString
                .FileExportDirectory = MyDS.Tables("AcMallBedokMall").Rows(0)("FileExportDirectory").ToString
                .IsUploadToFtp = MyDS.Tables("AcMallBedokMall").Rows(0)("IsUploadToFtp").ToString
                .MallFtpAddress = MyDS.Tables("AcMallBedokMall").Rows(0)("MallFtpAddress").ToString
                .MallFtpPortNo = MyDS.Tables("AcMallBedokMall").Rows(0)("MallFtpPortNo").ToString
                .MallFtpUserName = MyDS.Tables("AcMallBedokMall").Rows(0)("MallFtpUserName").ToString
                .MallFtpPassword = MyDS.Tables("AcMallBedokMall").Rows(0)("MallFtpPassword").ToString
                .AutoRunningNo = MyDS.Tables("AcMallBedokMall").Rows(0)("AutoRunningNo").ToString

                .MallPosReg = MyDS.Tables("AcMallBedokMallPosReg").Clone
                ' Edits to MallPosReg stay in memory until WriteProperty_MallBedokMall saves them.
                SmartLib.DBCopyDataTableToDataTableWithColumnExists(MyDS.Tables("AcMallBedokMallPosReg"), .MallPosReg)

            End With

            With Me.MyMallDesignVillage
                ' SFtp-based section, created the same way as the RENNOTIXCityMall one above.
                If MyDS.Tables.IndexOf("AcMallDesignVillage") < 0 Then
                    Dim dtMall As New DataTable("AcMallDesignVillage")
                    dtMall.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("TenantID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("FileExportDirectory", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("IsUploadToSFtp", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallSFtpAddress", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallSFtpPortNo", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallSFtpUserName", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallSFtpPassword", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("MallSFtpRemotePath", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("AutoRunningNo", Type.GetType("System.String")))

                    Dim row As DataRow = dtMall.NewRow
                    row("AcApplicationID") = "1"
                    row("TenantID") = "12345678"
                    row("FileExportDirectory") = "C:\POSDataDesignVillage"
                    row("IsUploadToSFtp") = "N"
                    row("MallSFtpAddress") = ""
                    ' "22" as text, the same port default as the RENNOTIXCityMall section.
                    row("MallSFtpPortNo") = "22"
                    row("MallSFtpUserName") = ""
                    row("MallSFtpPassword") = ""
                    row("MallSFtpRemotePath") = ""
                    row("AutoRunningNo") = "0"
                    dtMall.Rows.Add(row)
                    dtMall.AcceptChanges()
                    MyDS.Tables.Add(dtMall)
                    MyDS.AcceptChanges()
                End If
                If MyDS.Tables.IndexOf("AcMallDesignVillagePosReg") < 0 Then
                    Dim dtMallPosReg As New DataTable("AcMallDesignVillagePosReg")
                    dtMallPosReg.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDescription", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseInstance", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseName", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseUserName", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabasePassword", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseIsIntegratedSecurity", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseConnectionString", Type.GetType("System.String")))
                    dtMallPosReg.Columns.Add(New DataColumn("Status", Type.GetType("System.String")))
                    MyDS.Tables.Add(dtMallPosReg)
                    MyDS.AcceptChanges()
                End If
                ' Saves any tables created above before row 0 is read.
                MyDS.WriteXml(Instance().DatasetFile)

                .TenantID = MyDS.Tables("AcMallDesignVillage").Rows(0)("TenantID").ToString
                .FileExportDirectory = MyDS.Tables("AcMallDesignVillage").Rows(0)("FileExportDirectory").ToString
                .IsUploadToSFtp = MyDS.Tables("AcMallDesignVillage").Rows(0)("IsUploadToSFtp").ToString
                .MallSFtpAddress = MyDS.Tables("AcMallDesignVillage").Rows(0)("MallSFtpAddress").ToString
                .MallSFtpPortNo = MyDS.Tables("AcMallDesignVillage").Rows(0)("MallSFtpPortNo").ToString
                .MallSFtpUserName = MyDS.Tables("AcMallDesignVillage").Rows(0)("MallSFtpUserName").ToString
                .MallSFtpPassword = MyDS.Tables("AcMallDesignVillage").Rows(0)("MallSFtpPassword").ToString
                .MallSFtpRemotePath = MyDS.Tables("AcMallDesignVillage").Rows(0)("MallSFtpRemotePath").ToString
                .AutoRunningNo = MyDS.Tables("AcMallDesignVillage").Rows(0)("AutoRunningNo").ToString

                .MallPosReg = MyDS.Tables("AcMallDesignVillagePosReg").Clone
                ' Edits stay in memory until WriteProperty_MallDesignVillage saves them.
                SmartLib.DBCopyDataTableToDataTableWithColumnExists(MyDS.Tables("AcMallDesignVillagePosReg"), .MallPosReg)

            End With

            With Me.MyBrandOutletValmebex
                ' Created with one default row when the table is missing. The identifier columns
                ' start empty and have to be filled in before use.
                If MyDS.Tables.IndexOf("AcBrandOutletValmebex") < 0 Then
                    Dim dtMall As New DataTable("AcBrandOutletValmebex")
                    dtMall.Columns.Add(New DataColumn("SoldToID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("ShipToID", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("TradingPartnerILN", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("ValmebexILN", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("FileExportDirectory", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("IsUploadToSFtp", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("BrandOutletSFtpAddress", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("BrandOutletSFtpPortNo", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("BrandOutletSFtpUserName", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("BrandOutletSFtpPassword", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("BrandOutletSFtpRemotePath", Type.GetType("System.String")))
                    dtMall.Columns.Add(New DataColumn("AutoRunningNo", Type.GetType("System.String")))

                    Dim row As DataRow = dtMall.NewRow
                    row("SoldToID") = ""
                    row("ShipToID") = ""
                    row("TradingPartnerILN") = ""
                    row("ValmebexILN") = ""
                    ' Default export folder for the brand outlet. Only the text is stored.
                    row("FileExportDirectory") = "C:\BrandOutletValmebexSales"
                    row("IsUploadToSFtp") = "N"
                    row("BrandOutletSFtpAddress") = ""
                    ' Port text "22", the same as the other SFtp sections.
                    row("BrandOutletSFtpPortNo") = "22"
                    row("BrandOutletSFtpUserName") = ""
                    row("BrandOutletSFtpPassword") = ""
                    row("BrandOutletSFtpRemotePath") = ""
                    ' "0" as text. Nothing in this class does arithmetic on it.
                    row("AutoRunningNo") = "0"
                    dtMall.Rows.Add(row)
                    dtMall.AcceptChanges()
                    MyDS.Tables.Add(dtMall)
                    MyDS.AcceptChanges()
                End If

                ' Looked up by name after the creation block, so it works whether the table came
                ' from the file or was just added.
                With MyDS.Tables("AcBrandOutletValmebex")
                    ' Files made before BrandOutletSFtpRemotePath existed get it here with an
                    ' empty value. WriteProperty_BrandOutletValmebex assigns it without checking.
                    If Not .Columns.Contains("BrandOutletSFtpRemotePath") Then
                        ' A table created above already has this column. Only tables from older
                        ' files reach this line.
                        .Columns.Add("BrandOutletSFtpRemotePath")
                        .Rows(0)("BrandOutletSFtpRemotePath") = ""
                        MyDS.AcceptChanges()
                    End If
                End With

                ' Final save of this load. It contains every table and column added anywhere in
                ' this method.
                MyDS.WriteXml(Instance().DatasetFile)

                .SoldToID = MyDS.Tables("AcBrandOutletValmebex").Rows(0)("SoldToID").ToString
                .ShipToID = MyDS.Tables("AcBrandOutletValmebex").Rows(0)("ShipToID").ToString
                .TradingPartnerILN = MyDS.Tables("AcBrandOutletValmebex").Rows(0)("TradingPartnerILN").ToString
                .ValmebexILN = MyDS.Tables("AcBrandOutletValmebex").Rows(0)("ValmebexILN").ToString
                ' The export folder is read as text. Like every other section, nothing checks that
                ' it exists.
                .FileExportDirectory = MyDS.Tables("AcBrandOutletValmebex").Rows(0)("FileExportDirectory").ToString
                .IsUploadToSFtp = MyDS.Tables("AcBrandOutletValmebex").Rows(0)("IsUploadToSFtp").ToString
                .BrandOutletSFtpAddress = MyDS.Tables("AcBrandOutletValmebex").Rows(0)("BrandOutletSFtpAddress").ToString
                .BrandOutletSFtpPortNo = MyDS.Tables("AcBrandOutletValmebex").Rows(0)("BrandOutletSFtpPortNo").ToString
                .BrandOutletSFtpUserName = MyDS.Tables("AcBrandOutletValmebex").Rows(0)("BrandOutletSFtpUserName").ToString
                .BrandOutletSFtpPassword = MyDS.Tables("AcBrandOutletValmebex").Rows(0)("BrandOutletSFtpPassword").ToString
                .BrandOutletSFtpRemotePath = MyDS.Tables("AcBrandOutletValmebex").Rows(0)("BrandOutletSFtpRemotePath").ToString
                ' Read into the object but never written back by WriteProperty_BrandOutletValmebex,
                ' so the file value is kept on save.
                .AutoRunningNo = MyDS.Tables("AcBrandOutletValmebex").Rows(0)("AutoRunningNo").ToString

            End With
        Catch ex As Exception
            ' The dialog is the only sign of failure, because the method returns normally. Callers
            ' cannot tell that some sections were not loaded.
            MessageBox.Show(ex.ToString, "RefreshProperty Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs after the Catch as well, so the data set is released even when a section failed
            ' part way.
            MyDS.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns a column that belongs to no table, typed as String. The caller must add it to one.
    ''' </summary>
    Private Function AddColumn(ByVal colName As String) As DataColumn
        ' Creates a new column that belongs to no table and has the given name.
        Dim newDataColumn As New DataColumn
        newDataColumn.ColumnName = colName
        ' Type.GetType with this name resolves the core String type, the same type as
        ' GetType(String).
        newDataColumn.DataType = Type.GetType("System.String")
        Return newDataColumn
    End Function

    ''' <summary>
    ''' Same as above, with the type chosen by the caller.
    ''' </summary>
    Private Function AddColumn(ByVal colName As String, ByVal myType As Type) As DataColumn
        Dim newDataColumn As New DataColumn
        newDataColumn.ColumnName = colName
        newDataColumn.DataType = myType
        Return newDataColumn
    End Function

    ''' <summary>
    ''' Saves the AcApplication values held in this object: log flag, skin name, POS product, mall
    ''' name, submission day and the two brand outlet values. The POS connection values are not
    ''' written here. Section objects are saved only through their own WriteProperty methods.
    ''' </summary>
    Public Sub WriteProperty()
        ' A fresh data set is filled from disk, not from this object. Only the columns assigned
        ' below take values from memory.
        Dim MyDS As DataSet = New DataSet
        Try
            ' Every write method follows the same cycle: read the whole file, change row 0 of one
            ' section, and write the whole file back. Other sections keep the values just read
            ' from disk, not those held in memory. When two saves overlap, the last one wins.
            MyDS.ReadXml(Instance().DatasetFile)

            ' A file without AcApplication gives Nothing. The first assignment then throws and the
            ' file is left unchanged.
            Dim dtAppConfig As DataTable = MyDS.Tables("AcApplication")
            With dtAppConfig
                ' Assigning to a column the file lacks throws. The dialog then shows and the file
                ' stays as it was, because WriteXml is never reached.
                .Rows(0)("EnableLogFile") = Me.EnableLogFile
                .Rows(0)("ProgramAppearanceSkinName") = Me.ProgramAppearanceSkinName

                .Rows(0)("POSProduct") = Me.POSProduct
                .Rows(0)("MallNameToIntegrate") = Me.MallNameToIntegrate

                ' This column can be missing in older files, because RefreshProperty sets its
                ' default in memory only.
                If Not .Columns.Contains("DefaultSubmissionDay") Then
                    ' Added as a String column, with the value set on the next line. Rows after
                    ' row 0 get DBNull.
                    .Columns.Add("DefaultSubmissionDay")
                End If
                .Rows(0)("DefaultSubmissionDay") = Me.DefaultSubmissionDay

                ' These two columns are not checked here. They exist once RefreshProperty has run
                ' against this file and saved it.
                .Rows(0)("EnableBrandOutletSalesIntegration") = Me.EnableBrandOutletSalesIntegration   '20170524 BrandOutlet
                .Rows(0)("BrandOutletNameToIntegrate") = Me.BrandOutletNameToIntegrate         '20170524 BrandOutlet Integration

            End With
            ' Only the local variable is cleared. The table stays in MyDS for the write below.
            dtAppConfig = Nothing

            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)
        Catch ex As Exception
            ' Failures are reported only by this dialog. The method returns normally, so callers
            ' cannot tell that the save failed.
            MessageBox.Show(ex.ToString, "WritePropertyServerConnectionDetail Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Updates only the six POS connection columns of AcApplication. The matching properties on
    ''' this object are not changed, so RefreshProperty must run to see the new values through them.
    ''' </summary>
    Public Sub WritePropertyPOSConnectionDetail(ByVal strDatabaseInstanceName As String, ByVal strDatabaseName As String, ByVal strUserName As String, ByVal strPassword As String, ByVal strIsIntegratedSecurity As String, ByVal strConnectionString As String)
        ' Same read, change and write cycle as WriteProperty, limited to the six POS columns.
        Dim MyDS As DataSet = New DataSet
        Try
            MyDS.ReadXml(Instance().DatasetFile)

            Dim dtAppConfig As DataTable = MyDS.Tables("AcApplication")
            With dtAppConfig
                ' All six columns must already be in AcApplication, because none is added here.
                ' The parameters fill, in order: instance, database, user, password,
                ' integrated-security flag and connection string.
                .Rows(0)("POSDatabaseInstance") = strDatabaseInstanceName
                .Rows(0)("POSDatabaseName") = strDatabaseName
                .Rows(0)("POSDatabaseUserName") = strUserName
                .Rows(0)("POSDatabasePassword") = strPassword
                .Rows(0)("POSDatabaseIsIntegratedSecurity") = strIsIntegratedSecurity
                .Rows(0)("POSDatabaseConnectionString") = strConnectionString
            End With
            dtAppConfig = Nothing

            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)
        Catch ex As Exception
            ' The only report of failure. On any exception before WriteXml the file keeps its
            ' previous content.
            MessageBox.Show(ex.ToString, "WritePropertyPOSConnectionDetail Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' MethodOption and AuthenticationKey are written without a column check. They exist after
    ''' RefreshProperty has run and saved the file.
    ''' </summary>
    Public Sub WriteProperty_MallPellaNo(ByVal objMall As MallPellaNo)
        ' Saves the POS values, MethodOption and AuthenticationKey of objMall into AcMallPellaNo
        ' row 0.
        Dim MyDS As DataSet = New DataSet
        Try
            MyDS.ReadXml(Instance().DatasetFile)

            With objMall
                Dim dtMall As DataTable = MyDS.Tables("AcMallPellaNo")
                ' The values come from objMall, not from MyMallPellaNo, so a caller can save an
                ' object it edited separately.
                dtMall.Rows(0)("POSDatabaseInstance") = .POSDatabaseInstance
                dtMall.Rows(0)("POSDatabaseName") = .POSDatabaseName
                dtMall.Rows(0)("POSDatabaseUserName") = .POSDatabaseUserName
                dtMall.Rows(0)("POSDatabasePassword") = .POSDatabasePassword
                dtMall.Rows(0)("POSDatabaseIsIntegratedSecurity") = .POSDatabaseIsIntegratedSecurity
                dtMall.Rows(0)("POSDatabaseConnectionString") = .POSDatabaseConnectionString

                ' Throws when the file has no MethodOption column. Because every change is still
                ' in memory at that point, nothing is saved, including the POS values set just
                ' above.
                dtMall.Rows(0)("MethodOption") = .MethodOption
                dtMall.Rows(0)("AuthenticationKey") = .AuthenticationKey

            End With

            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WritePropertyMallEmpireGallery_POSConnectionDetail Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Writes only the six POS connection columns. The table must already exist with a row 0.
    ''' </summary>
    Public Sub WriteProperty_MallEmpireGallery(ByVal objMall As MallEmpireShoppingGallery)
        Dim MyDS As DataSet = New DataSet
        Try
            MyDS.ReadXml(Instance().DatasetFile)

            With objMall
                Dim dtMall As DataTable = MyDS.Tables("AcMallEmpireShoppingGallery")
                ' The values come from objMall. A missing AcMallEmpireShoppingGallery table throws
                ' here, and nothing is written.
                dtMall.Rows(0)("POSDatabaseInstance") = .POSDatabaseInstance
                dtMall.Rows(0)("POSDatabaseName") = .POSDatabaseName
                dtMall.Rows(0)("POSDatabaseUserName") = .POSDatabaseUserName
                dtMall.Rows(0)("POSDatabasePassword") = .POSDatabasePassword
                dtMall.Rows(0)("POSDatabaseIsIntegratedSecurity") = .POSDatabaseIsIntegratedSecurity
                dtMall.Rows(0)("POSDatabaseConnectionString") = .POSDatabaseConnectionString

            End With

            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WritePropertyMallEmpireGallery_POSConnectionDetail Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Writes only tenant, export folder and FTP columns. The table is never created here, so a
    ''' file without it makes this method show the dialog and change nothing.
    ''' </summary>
    Public Sub WriteProperty_MallQueensBayMall(ByVal objMall As MallQueensBayMall)
        Dim MyDS As DataSet = New DataSet
        Try
            MyDS.ReadXml(Instance().DatasetFile)

            With objMall
                ' Tables returns Nothing for a missing table, so the next line throws and the file
                ' stays unchanged.
                Dim dtMall As DataTable = MyDS.Tables("AcMallQueensBayMall")
                dtMall.Rows(0)("TenantID") = .TenantID
                dtMall.Rows(0)("FileExportDirectory") = .FileExportDirectory
                dtMall.Rows(0)("IsUploadToFtp") = .IsUploadToFtp
                dtMall.Rows(0)("MallFtpAddress") = .MallFtpAddress
                dtMall.Rows(0)("MallFtpPortNo") = .MallFtpPortNo
                dtMall.Rows(0)("MallFtpUserName") = .MallFtpUserName
                dtMall.Rows(0)("MallFtpPassword") = .MallFtpPassword

            End With

            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_MallQueensBayMall Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try
    End Sub

    Public Sub WriteProperty_MallGurneyPlaza(ByVal objMall As MallGurneyPlaza)
        Dim MyDS As DataSet = New DataSet
        Try
            MyDS.ReadXml(Instance().DatasetFile)

            With objMall
                ' Same seven assignments as the QueensBayMall save, in AcMallGurneyPlaza. The
                ' table must already exist.
                Dim dtMall As DataTable = MyDS.Tables("AcMallGurneyPlaza")
                dtMall.Rows(0)("TenantID") = .TenantID
                dtMall.Rows(0)("FileExportDirectory") = .FileExportDirectory
                dtMall.Rows(0)("IsUploadToFtp") = .IsUploadToFtp
                dtMall.Rows(0)("MallFtpAddress") = .MallFtpAddress
                dtMall.Rows(0)("MallFtpPortNo") = .MallFtpPortNo
                dtMall.Rows(0)("MallFtpUserName") = .MallFtpUserName
                dtMall.Rows(0)("MallFtpPassword") = .MallFtpPassword

            End With

            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_MallGurneyPlaza Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try
    End Sub

    Public Sub WriteProperty_MallTheMines(ByVal objMall As MallTheMines)
        Dim MyDS As DataSet = New DataSet
        Try
            MyDS.ReadXml(Instance().DatasetFile)

            With objMall
                ' Same seven assignments, in AcMallTheMines. The table must already exist.
                Dim dtMall As DataTable = MyDS.Tables("AcMallTheMines")
                dtMall.Rows(0)("TenantID") = .TenantID
                dtMall.Rows(0)("FileExportDirectory") = .FileExportDirectory
                dtMall.Rows(0)("IsUploadToFtp") = .IsUploadToFtp
                dtMall.Rows(0)("MallFtpAddress") = .MallFtpAddress
                dtMall.Rows(0)("MallFtpPortNo") = .MallFtpPortNo
                dtMall.Rows(0)("MallFtpUserName") = .MallFtpUserName
                dtMall.Rows(0)("MallFtpPassword") = .MallFtpPassword

            End With

            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_MallTheMines Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try
    End Sub

    Public Sub WriteProperty_MallSungeiWangPlaza(ByVal objMall As MallSungeiWangPlaza)
        Dim MyDS As DataSet = New DataSet
        Try
            MyDS.ReadXml(Instance().DatasetFile)

            With objMall
                ' Same seven assignments, in AcMallSungeiWangPlaza. The table must already exist.
                Dim dtMall As DataTable = MyDS.Tables("AcMallSungeiWangPlaza")
                dtMall.Rows(0)("TenantID") = .TenantID
                dtMall.Rows(0)("FileExportDirectory") = .FileExportDirectory
                dtMall.Rows(0)("IsUploadToFtp") = .IsUploadToFtp
                dtMall.Rows(0)("MallFtpAddress") = .MallFtpAddress
                dtMall.Rows(0)("MallFtpPortNo") = .MallFtpPortNo
                dtMall.Rows(0)("MallFtpUserName") = .MallFtpUserName
                dtMall.Rows(0)("MallFtpPassword") = .MallFtpPassword

            End With

            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_MallSungeiWangPlaza Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' This section stores only the tenant and the export folder.
    ''' </summary>
    Public Sub WriteProperty_MallParadigmMall(ByVal objMall As MallParadigmMall)
        Dim MyDS As DataSet = New DataSet
        Try
            MyDS.ReadXml(Instance().DatasetFile)

            With objMall
                ' Other columns in this table, if any, keep their stored values.
                Dim dtMall As DataTable = MyDS.Tables("AcMallParadigmMall")
                dtMall.Rows(0)("TenantID") = .TenantID
                dtMall.Rows(0)("FileExportDirectory") = .FileExportDirectory

            End With

            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_MallParadigmMall Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Writes to AcMallKLIA2, the same table RefreshProperty reads for MyMallKLIA.
    ''' </summary>
    Public Sub WriteProperty_MallKLIA(ByVal objMall As MallKLIA)
        Dim MyDS As DataSet = New DataSet
        Try
            MyDS.ReadXml(Instance().DatasetFile)

            With objMall
                ' A missing AcMallKLIA2 throws here before the registration rows are touched, so
                ' neither part is saved.
                Dim dtMall As DataTable = MyDS.Tables("AcMallKLIA2")
                dtMall.Rows(0)("TenantID") = .TenantID
                dtMall.Rows(0)("FileExportDirectory") = .FileExportDirectory
                dtMall.Rows(0)("IsUploadToFtp") = .IsUploadToFtp
                dtMall.Rows(0)("MallFtpAddress") = .MallFtpAddress
                dtMall.Rows(0)("MallFtpPortNo") = .MallFtpPortNo
                dtMall.Rows(0)("MallFtpUserName") = .MallFtpUserName
                dtMall.Rows(0)("MallFtpPassword") = .MallFtpPassword

            End With

            ' A registration table created with no rows never reaches the file, so it can still be
            ' missing here. It is created again before the rows are copied in, otherwise the
            ' Rows.Clear below would throw.
            If MyDS.Tables.IndexOf("AcMallKLIA2PosReg") < 0 Then
                Dim dtMallPosReg As New DataTable("AcMallKLIA2PosReg")
                dtMallPosReg.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDescription", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseInstance", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseName", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseUserName", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabasePassword", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseIsIntegratedSecurity", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseConnectionString", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("Status", Type.GetType("System.String")))
                MyDS.Tables.Add(dtMallPosReg)
                MyDS.AcceptChanges()
            End If

            ' Saving replaces every stored registration row with the rows now in
            ' objMall.MallPosReg. If that list is empty, the table has no rows, drops out of the
            ' file and is recreated empty on the next load.
            MyDS.Tables("AcMallKLIA2PosReg").Rows.Clear()
            SmartLib.DBCopyDataTableToDataTableWithColumnExists(objMall.MallPosReg, MyDS.Tables("AcMallKLIA2PosReg"))

            ' Settings and registration rows go to disk in one WriteXml. If anything before it
            ' throws, neither is saved. Example: two rows in MallPosReg give two AcMallKLIA2PosReg
            ' elements in the file.
            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_MallKLIA Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' MallFtpRemotePath must already exist. It is added by RefreshProperty, not here.
    ''' </summary>
    Public Sub WriteProperty_MallJPO(ByVal objMall As MallJPO)
        Dim MyDS As DataSet = New DataSet
        Try
            MyDS.ReadXml(Instance().DatasetFile)

            With objMall
                Dim dtMall As DataTable = MyDS.Tables("AcMallJPO")
                dtMall.Rows(0)("TenantID") = .TenantID
                dtMall.Rows(0)("FileExportDirectory") = .FileExportDirectory
                dtMall.Rows(0)("IsUploadToFtp") = .IsUploadToFtp
                dtMall.Rows(0)("MallFtpAddress") = .MallFtpAddress
                dtMall.Rows(0)("MallFtpPortNo") = .MallFtpPortNo
                dtMall.Rows(0)("MallFtpUserName") = .MallFtpUserName
                dtMall.Rows(0)("MallFtpPassword") = .MallFtpPassword
                ' Throws for a file where RefreshProperty has never added MallFtpRemotePath. None
                ' of the values above are saved in that case.
                dtMall.Rows(0)("MallFtpRemotePath") = .MallFtpRemotePath


            End With

            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_MallJPO Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' AutoRunningNo is not written, so the value in the file survives. Only the tenant, FTP and
    ''' registration rows change.
    ''' </summary>
    Public Sub WriteProperty_MallNEX(ByVal objMall As MallNEX)
        Dim MyDS As DataSet = New DataSet
        Try
            MyDS.ReadXml(Instance().DatasetFile)

            With objMall
                Dim dtMall As DataTable = MyDS.Tables("AcMallNEX")
                dtMall.Rows(0)("TenantID") = .TenantID
                dtMall.Rows(0)("FileExportDirectory") = .FileExportDirectory
                dtMall.Rows(0)("IsUploadToFtp") = .IsUploadToFtp
                dtMall.Rows(0)("MallFtpAddress") = .MallFtpAddress
                dtMall.Rows(0)("MallFtpPortNo") = .MallFtpPortNo
                dtMall.Rows(0)("MallFtpUserName") = .MallFtpUserName
                dtMall.Rows(0)("MallFtpPassword") = .MallFtpPassword

            End With

            ' Recreated when the file has no registration table, for example after an earlier save
            ' with no registration rows.
            If MyDS.Tables.IndexOf("AcMallNEXPosReg") < 0 Then
                Dim dtMallPosReg As New DataTable("AcMallNEXPosReg")
                dtMallPosReg.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDescription", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseInstance", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseName", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseUserName", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabasePassword", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseIsIntegratedSecurity", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseConnectionString", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("Status", Type.GetType("System.String")))
                MyDS.Tables.Add(dtMallPosReg)
                MyDS.AcceptChanges()
            End If

            ' After Clear, the stored registration rows come only from objMall.MallPosReg. Rows
            ' stored earlier and missing from that table are gone after the write.
            MyDS.Tables("AcMallNEXPosReg").Rows.Clear()
            SmartLib.DBCopyDataTableToDataTableWithColumnExists(objMall.MallPosReg, MyDS.Tables("AcMallNEXPosReg"))

            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_MallNEX Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Only the seven tenant and FTP columns are written. Any other columns in this table keep
    ''' their file values.
    ''' </summary>
    Public Sub WriteProperty_MallWestCoastPlaza(ByVal objMall As MallWestCoastPlaza)
        Dim MyDS As DataSet = New DataSet
        Try
            MyDS.ReadXml(Instance().DatasetFile)

            With objMall
                Dim dtMall As DataTable = MyDS.Tables("AcMallWestCoastPlaza")
                dtMall.Rows(0)("TenantID") = .TenantID
                dtMall.Rows(0)("FileExportDirectory") = .FileExportDirectory
                dtMall.Rows(0)("IsUploadToFtp") = .IsUploadToFtp
                dtMall.Rows(0)("MallFtpAddress") = .MallFtpAddress
                dtMall.Rows(0)("MallFtpPortNo") = .MallFtpPortNo
                dtMall.Rows(0)("MallFtpUserName") = .MallFtpUserName
                dtMall.Rows(0)("MallFtpPassword") = .MallFtpPassword

            End With


            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_MallWestCoastPlaza Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try
    End Sub

    Public Sub WriteProperty_MallNUSentral(ByVal objMall As MallNUSentral)
        Dim MyDS As DataSet = New DataSet
        Try
            MyDS.ReadXml(Instance().DatasetFile)

            With objMall
                ' Values come from objMall. A missing AcMallNUSentral table stops the save before
                ' the registration rows are handled.
                Dim dtMall As DataTable = MyDS.Tables("AcMallNUSentral")
                dtMall.Rows(0)("TenantID") = .TenantID
                dtMall.Rows(0)("FileExportDirectory") = .FileExportDirectory
                dtMall.Rows(0)("IsUploadToFtp") = .IsUploadToFtp
                dtMall.Rows(0)("MallFtpAddress") = .MallFtpAddress
                dtMall.Rows(0)("MallFtpPortNo") = .MallFtpPortNo
                dtMall.Rows(0)("MallFtpUserName") = .MallFtpUserName
                dtMall.Rows(0)("MallFtpPassword") = .MallFtpPassword

            End With

            ' Recreated here for the same reason as in the NEX save: an empty registration table
            ' never reaches the file.
            If MyDS.Tables.IndexOf("AcMallNUSentralPosReg") < 0 Then
                Dim dtMallPosReg As New DataTable("AcMallNUSentralPosReg")
                dtMallPosReg.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDescription", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseInstance", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseName", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseUserName", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabasePassword", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseIsIntegratedSecurity", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseConnectionString", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("Status", Type.GetType("System.String")))
                MyDS.Tables.Add(dtMallPosReg)
                MyDS.AcceptChanges()
            End If

            MyDS.Tables("AcMallNUSentralPosReg").Rows.Clear()
            SmartLib.DBCopyDataTableToDataTableWithColumnExists(objMall.MallPosReg, MyDS.Tables("AcMallNUSentralPosReg"))

            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_MallNUSentral Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try

        ' Runs even when the save above failed, because it sits in its own Try after the Finally.
        ' It creates this mall's side file only when missing and leaves an existing file
        ' untouched.
        Try
            ' Only existence is tested. A file that already exists is left alone, whatever it
            ' holds.
            If Not File.Exists(Instance().FDatasetFile_NUSentral) Then
                ' File.Create returns an open stream. Disposing it at once releases the file so
                ' WriteXml can open it.
                File.Create(Instance().FDatasetFile_NUSentral).Dispose()
                ' The data set name becomes the name of the root element written to the file.
                Dim MyDSMaster As DataSet = New DataSet("dsMaster")
                MyDSMaster.AcceptChanges()
                ' An empty data set named dsMaster writes only its root element.
                MyDSMaster.WriteXml(FDatasetFile_NUSentral)
            End If

        Catch ex As Exception
            ' Uses the same caption as a failed save, so the text of the exception is what tells
            ' the two apart.
            MessageBox.Show(ex.ToString, "WriteProperty_MallNUSentral Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub WriteProperty_MallBangsarVillage(ByVal objMall As MallBangsarVillage)
        Dim MyDS As DataSet = New DataSet
        Try
            MyDS.ReadXml(Instance().DatasetFile)

            With objMall
                ' Seven tenant and FTP values only. The table must already exist, and
                ' RefreshProperty creates it when missing.
                Dim dtMall As DataTable = MyDS.Tables("AcMallBangsarVillage")
                dtMall.Rows(0)("TenantID") = .TenantID
                dtMall.Rows(0)("FileExportDirectory") = .FileExportDirectory
                dtMall.Rows(0)("IsUploadToFtp") = .IsUploadToFtp
                dtMall.Rows(0)("MallFtpAddress") = .MallFtpAddress
                dtMall.Rows(0)("MallFtpPortNo") = .MallFtpPortNo
                dtMall.Rows(0)("MallFtpUserName") = .MallFtpUserName
                dtMall.Rows(0)("MallFtpPassword") = .MallFtpPassword

            End With

            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_MallBangsarVillage Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try
    End Sub

    Public Sub WriteProperty_MallAtriaShoppingGallery(ByVal objMall As MallAtriaShoppingGallery)
        Dim MyDS As DataSet = New DataSet
        Try
            MyDS.ReadXml(Instance().DatasetFile)

            With objMall
                ' Same seven assignments as the BangsarVillage save, in
                ' AcMallAtriaShoppingGallery.
                Dim dtMall As DataTable = MyDS.Tables("AcMallAtriaShoppingGallery")
                dtMall.Rows(0)("TenantID") = .TenantID
                dtMall.Rows(0)("FileExportDirectory") = .FileExportDirectory
                dtMall.Rows(0)("IsUploadToFtp") = .IsUploadToFtp
                dtMall.Rows(0)("MallFtpAddress") = .MallFtpAddress
                dtMall.Rows(0)("MallFtpPortNo") = .MallFtpPortNo
                dtMall.Rows(0)("MallFtpUserName") = .MallFtpUserName
                dtMall.Rows(0)("MallFtpPassword") = .MallFtpPassword

            End With

            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_MallAtriaShoppingGallery Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try
    End Sub

    Public Sub WriteProperty_MallEastCoastMall(ByVal objMall As MallEastCoastMall)
        Dim MyDS As DataSet = New DataSet
        Try
            MyDS.ReadXml(Instance().DatasetFile)

            With objMall
                ' AutoRunningNo is not among the columns assigned, so the stored value is kept. It
                ' is empty by default.
                Dim dtMall As DataTable = MyDS.Tables("AcMallEastCoastMall")
                dtMall.Rows(0)("TenantID") = .TenantID
                dtMall.Rows(0)("FileExportDirectory") = .FileExportDirectory
                dtMall.Rows(0)("IsUploadToFtp") = .IsUploadToFtp
                dtMall.Rows(0)("MallFtpAddress") = .MallFtpAddress
                dtMall.Rows(0)("MallFtpPortNo") = .MallFtpPortNo
                dtMall.Rows(0)("MallFtpUserName") = .MallFtpUserName
                dtMall.Rows(0)("MallFtpPassword") = .MallFtpPassword

            End With

            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_MallEastCoastMall Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try
    End Sub

    Public Sub WriteProperty_MallQuillCityMall(ByVal objMall As MallQuillCityMall)
        Dim MyDS As DataSet = New DataSet
        Try
            MyDS.ReadXml(Instance().DatasetFile)

            With objMall
                ' Seven tenant and FTP values. RefreshProperty creates the table when missing, so
                ' it exists after one load.
                Dim dtMall As DataTable = MyDS.Tables("AcMallQuillCityMall")
                dtMall.Rows(0)("TenantID") = .TenantID
                dtMall.Rows(0)("FileExportDirectory") = .FileExportDirectory
                dtMall.Rows(0)("IsUploadToFtp") = .IsUploadToFtp
                dtMall.Rows(0)("MallFtpAddress") = .MallFtpAddress
                dtMall.Rows(0)("MallFtpPortNo") = .MallFtpPortNo
                dtMall.Rows(0)("MallFtpUserName") = .MallFtpUserName
                dtMall.Rows(0)("MallFtpPassword") = .MallFtpPassword

            End With

            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_MallQuillCityMall Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try
    End Sub

    Public Sub WriteProperty_MalltheStarling(ByVal objMall As MalltheStarling)
        Dim MyDS As DataSet = New DataSet
        Try
            MyDS.ReadXml(Instance().DatasetFile)

            With objMall
                ' Values come from objMall. The table must already exist, and RefreshProperty
                ' creates it when missing.
                Dim dtMall As DataTable = MyDS.Tables("AcMalltheStarling")
                dtMall.Rows(0)("TenantID") = .TenantID
                ' The value is assigned into a column that is text after the file is read, so it
                ' is stored as a string. RefreshProperty reads it back with Convert.ToDateTime.
                dtMall.Rows(0)("SalesSubmissionEffectiveDate") = .SalesSubmissionEffectiveDate
                dtMall.Rows(0)("FileExportDirectory") = .FileExportDirectory
                dtMall.Rows(0)("IsUploadToFtp") = .IsUploadToFtp
                dtMall.Rows(0)("MallFtpAddress") = .MallFtpAddress
                dtMall.Rows(0)("MallFtpPortNo") = .MallFtpPortNo
                dtMall.Rows(0)("MallFtpUserName") = .MallFtpUserName
                dtMall.Rows(0)("MallFtpPassword") = .MallFtpPassword

            End With

            If MyDS.Tables.IndexOf("AcMalltheStarlingPosReg") < 0 Then
                Dim dtMallPosReg As New DataTable("AcMalltheStarlingPosReg")
                dtMallPosReg.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDescription", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseInstance", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseName", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseUserName", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabasePassword", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseIsIntegratedSecurity", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseConnectionString", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("Status", Type.GetType("System.String")))
                MyDS.Tables.Add(dtMallPosReg)
                MyDS.AcceptChanges()
            End If

            ' Stored registration rows are replaced by those in objMall.MallPosReg, as in the
            ' other registration saves.
            MyDS.Tables("AcMalltheStarlingPosReg").Rows.Clear()
            SmartLib.DBCopyDataTableToDataTableWithColumnExists(objMall.MallPosReg, MyDS.Tables("AcMalltheStarlingPosReg"))

            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_MalltheStarling Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try

        ' Separate Try, same as in WriteProperty_MallNUSentral: the side file is created once,
        ' even after a failed save.
        Try
            If Not File.Exists(Instance().FDatasetFile_theStarling) Then
                File.Create(Instance().FDatasetFile_theStarling).Dispose()
                ' The side file ends up holding only the dsMaster root element.
                Dim MyDSMaster As DataSet = New DataSet("dsMaster")
                MyDSMaster.AcceptChanges()
                MyDSMaster.WriteXml(FDatasetFile_theStarling)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_MalltheStarling Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Writes the SFtp columns, not Ftp ones. AutoRunningNo is left as stored.
    ''' </summary>
    Public Sub WriteProperty_MallRENNOTIXCityMall(ByVal objMall As MallRENNOTIXCityMall)
        Dim MyDS As DataSet = New DataSet
        Try
            MyDS.ReadXml(Instance().DatasetFile)

            With objMall
                Dim dtMall As DataTable = MyDS.Tables("AcMallRENNOTIXCityMall")
                dtMall.Rows(0)("TenantID") = .TenantID
                dtMall.Rows(0)("FileExportDirectory") = .FileExportDirectory
                dtMall.Rows(0)("IsUploadToSFtp") = .IsUploadToSFtp
                dtMall.Rows(0)("MallSFtpAddress") = .MallSFtpAddress
                dtMall.Rows(0)("MallSFtpPortNo") = .MallSFtpPortNo
                dtMall.Rows(0)("MallSFtpUserName") = .MallSFtpUserName
                dtMall.Rows(0)("MallSFtpPassword") = .MallSFtpPassword
                ' A table that RefreshProperty created has this column. Reading an older table
                ' without it already throws during RefreshProperty, and here it throws too, so
                ' nothing is saved.
                dtMall.Rows(0)("MallSFtpRemotePath") = .MallSFtpRemotePath

            End With

            If MyDS.Tables.IndexOf("AcMallRENNOTIXCityMallPosReg") < 0 Then
                Dim dtMallPosReg As New DataTable("AcMallRENNOTIXCityMallPosReg")
                dtMallPosReg.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDescription", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseInstance", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseName", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseUserName", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabasePassword", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseIsIntegratedSecurity", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseConnectionString", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("Status", Type.GetType("System.String")))
                MyDS.Tables.Add(dtMallPosReg)
                MyDS.AcceptChanges()
            End If

            MyDS.Tables("AcMallRENNOTIXCityMallPosReg").Rows.Clear()
            ' The rows written come only from objMall.MallPosReg. Rows stored earlier and missing
            ' from that table are removed.
            SmartLib.DBCopyDataTableToDataTableWithColumnExists(objMall.MallPosReg, MyDS.Tables("AcMallRENNOTIXCityMallPosReg"))

            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_MallRENNOTIXCityMall Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try

        ' Creates this mall's side file on first save only.
        Try
            ' Same once-only side file step as the other SFtp section.
            If Not File.Exists(Instance().FDatasetFile_RENNOTIXCityMall) Then
                File.Create(Instance().FDatasetFile_RENNOTIXCityMall).Dispose()
                Dim MyDSMaster As DataSet = New DataSet("dsMaster")
                MyDSMaster.AcceptChanges()
                MyDSMaster.WriteXml(FDatasetFile_RENNOTIXCityMall)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_MallRENNOTIXCityMall Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' AutoRunningNo is left as stored. Registration rows are replaced as a whole.
    ''' </summary>
    Public Sub WriteProperty_MallBedokMall(ByVal objMall As MallBedokMall)
        Dim MyDS As DataSet = New DataSet
        Try
            MyDS.ReadXml(Instance().DatasetFile)

            With objMall
                ' Values come from objMall. A missing AcMallBedokMall table throws before the
                ' registration rows are handled.
                Dim dtMall As DataTable = MyDS.Tables("AcMallBedokMall")
                dtMall.Rows(0)("TenantID") = .TenantID
                dtMall.Rows(0)("FileExportDirectory") = .FileExportDirectory
                dtMall.Rows(0)("IsUploadToFtp") = .IsUploadToFtp
                dtMall.Rows(0)("MallFtpAddress") = .MallFtpAddress
                dtMall.Rows(0)("MallFtpPortNo") = .MallFtpPortNo
                dtMall.Rows(0)("MallFtpUserName") = .MallFtpUserName
                dtMall.Rows(0)("MallFtpPassword") = .MallFtpPassword

            End With

            If MyDS.Tables.IndexOf("AcMallBedokMallPosReg") < 0 Then
                Dim dtMallPosReg As New DataTable("AcMallBedokMallPosReg")
                dtMallPosReg.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDescription", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseInstance", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseName", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseUserName", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabasePassword", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseIsIntegratedSecurity", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseConnectionString", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("Status", Type.GetType("System.String")))
                MyDS.Tables.Add(dtMallPosReg)
                MyDS.AcceptChanges()
            End If

            ' Stored registration rows are replaced by the object's rows. An empty table leaves
            ' none in the file.
            MyDS.Tables("AcMallBedokMallPosReg").Rows.Clear()
            SmartLib.DBCopyDataTableToDataTableWithColumnExists(objMall.MallPosReg, MyDS.Tables("AcMallBedokMallPosReg"))

            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_MallBedokMall Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' SFtp columns and registration rows are written. The side file is created afterwards if
    ''' missing.
    ''' </summary>
    Public Sub WriteProperty_MallDesignVillage(ByVal objMall As MallDesignVillage)
        Dim MyDS As DataSet = New DataSet
        Try
            MyDS.ReadXml(Instance().DatasetFile)

            With objMall
                ' Writes the SFtp columns of objMall. AutoRunningNo is left as stored.
                Dim dtMall As DataTable = MyDS.Tables("AcMallDesignVillage")
                dtMall.Rows(0)("TenantID") = .TenantID
                dtMall.Rows(0)("FileExportDirectory") = .FileExportDirectory
                dtMall.Rows(0)("IsUploadToSFtp") = .IsUploadToSFtp
                dtMall.Rows(0)("MallSFtpAddress") = .MallSFtpAddress
                dtMall.Rows(0)("MallSFtpPortNo") = .MallSFtpPortNo
                dtMall.Rows(0)("MallSFtpUserName") = .MallSFtpUserName
                dtMall.Rows(0)("MallSFtpPassword") = .MallSFtpPassword
                dtMall.Rows(0)("MallSFtpRemotePath") = .MallSFtpRemotePath

            End With

            If MyDS.Tables.IndexOf("AcMallDesignVillagePosReg") < 0 Then
                Dim dtMallPosReg As New DataTable("AcMallDesignVillagePosReg")
                dtMallPosReg.Columns.Add(New DataColumn("AcApplicationID", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDescription", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseInstance", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseName", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseUserName", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabasePassword", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseIsIntegratedSecurity", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("POSDatabaseConnectionString", Type.GetType("System.String")))
                dtMallPosReg.Columns.Add(New DataColumn("Status", Type.GetType("System.String")))
                MyDS.Tables.Add(dtMallPosReg)
                MyDS.AcceptChanges()
            End If

            MyDS.Tables("AcMallDesignVillagePosReg").Rows.Clear()
            ' Rows come only from objMall.MallPosReg, so rows removed there disappear from the
            ' file.
            SmartLib.DBCopyDataTableToDataTableWithColumnExists(objMall.MallPosReg, MyDS.Tables("AcMallDesignVillagePosReg"))

            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_MallDesignVillage Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try

        ' Runs after the Finally, so it is attempted even when the save failed.
        Try
            ' Only existence is tested. An existing side file is not rewritten.
            If Not File.Exists(Instance().FDatasetFile_DesignVillage) Then
                File.Create(Instance().FDatasetFile_DesignVillage).Dispose()
                Dim MyDSMaster As DataSet = New DataSet("dsMaster")
                MyDSMaster.AcceptChanges()
                MyDSMaster.WriteXml(FDatasetFile_DesignVillage)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_MallDesignVillage Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' There is no AcceptChanges before WriteXml here, and the written output does not depend on
    ''' row state. AutoRunningNo is not among the columns written, so its file value is kept.
    ''' </summary>
    Public Sub WriteProperty_BrandOutletValmebex(ByVal objBrandOutlet As BrandOutletValmebex)
        Dim MyDS As DataSet = New DataSet
        Try
            MyDS.ReadXml(Instance().DatasetFile)

            With objBrandOutlet
                ' A missing AcBrandOutletValmebex table gives Nothing, and the next line throws
                ' before anything is written.
                Dim dt As DataTable = MyDS.Tables("AcBrandOutletValmebex")
                dt.Rows(0)("SoldToID") = .SoldToID
                dt.Rows(0)("ShipToID") = .ShipToID
                dt.Rows(0)("TradingPartnerILN") = .TradingPartnerILN
                dt.Rows(0)("ValmebexILN") = .ValmebexILN
                dt.Rows(0)("FileExportDirectory") = .FileExportDirectory
                dt.Rows(0)("IsUploadToSFtp") = .IsUploadToSFtp
                dt.Rows(0)("BrandOutletSFtpAddress") = .BrandOutletSFtpAddress
                dt.Rows(0)("BrandOutletSFtpPortNo") = .BrandOutletSFtpPortNo
                dt.Rows(0)("BrandOutletSFtpUserName") = .BrandOutletSFtpUserName
                dt.Rows(0)("BrandOutletSFtpPassword") = .BrandOutletSFtpPassword
                ' RefreshProperty adds this column to older tables. This assignment therefore
                ' depends on a load having saved the file at least once.
                dt.Rows(0)("BrandOutletSFtpRemotePath") = .BrandOutletSFtpRemotePath
            End With

            ' Writes the file with the current values.
            MyDS.WriteXml(Instance().DatasetFile)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_BrandOutletValmebex Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try

        Try
            ' Creates the brand outlet side file on first save only.
            If Not File.Exists(Instance().FDatasetFile_BrandOutlet_Valmebex) Then
                ' Same once-only creation as the mall side files, producing a file with only the
                ' dsMaster root element.
                File.Create(Instance().FDatasetFile_BrandOutlet_Valmebex).Dispose()
                Dim MyDSMaster As DataSet = New DataSet("dsMaster")
                MyDSMaster.AcceptChanges()
                MyDSMaster.WriteXml(FDatasetFile_BrandOutlet_Valmebex)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "WriteProperty_BrandOutletValmebex Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Stores the given path in a SmartUpdaterPath column of AcApplication row 0. Within this class
    ''' only retrieveSmartUpdaterPath reads that column, and RefreshProperty does not.
    ''' </summary>
    Public Sub UpdateSmartUpdaterPath(ByVal strSmartUpdaterPath As String)

        Dim MyDS As DataSet = New DataSet
        Try
            ' Same read, change and write cycle as the other save methods. The whole file is
            ' rewritten for this one value.
            MyDS.ReadXml(Instance().DatasetFile)

            ' The column is added on first use. Later calls overwrite the same cell.
            If Not MyDS.Tables("AcApplication").Columns.Contains("SmartUpdaterPath") Then
                ' A new String column. Any AcApplication rows after row 0 get DBNull in it.
                MyDS.Tables("AcApplication").Columns.Add("SmartUpdaterPath")
            End If

            ' Stored as given, without trimming or a check that the path exists.
            MyDS.Tables("AcApplication").Rows(0)("SmartUpdaterPath") = strSmartUpdaterPath
            MyDS.AcceptChanges()
            MyDS.WriteXml(Instance().DatasetFile)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            MyDS.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Returns an empty string on any failure, including a file without the SmartUpdaterPath
    ''' column, and shows no message. The Finally still disposes MyDS when the Catch returns.
    ''' </summary>
    Public Function retrieveSmartUpdaterPath() As String
        Dim MyDS As DataSet = New DataSet
        Dim vFnResult As String = String.Empty
        Try
            MyDS.ReadXml(Instance().DatasetFile)
            ' An empty cell in an existing column gives an empty string. That is the same result
            ' as a missing column, so callers cannot tell the two apart.
            vFnResult = MyDS.Tables("AcApplication").Rows(0)("SmartUpdaterPath").ToString


        Catch ex As Exception
            Return String.Empty
        Finally
            MyDS.Dispose()
        End Try
        ' Reached only when the read succeeded. Failures return from inside the Catch.
        Return vFnResult
    End Function



End Class
