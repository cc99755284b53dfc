''' <summary>
''' Maps stored integer codes for UI layout, mall, brand outlet and culture onto display strings,
''' and holds the user's chosen culture, layout and mall as plain text properties. Each shared Get
''' function is one Select Case over its own enum that assigns a fixed string in every branch, Case
''' Else included, so any integer cast to the enum, even 0 or one past the last member, still yields
''' a non-empty result. The enums all start at 1 and let later members count up by one, so the
''' stored code of a member depends on its position. The functions share no state and need no
''' instance, so they can be called in any order.
''' </summary>
Public Class SmartUserSystemSetting

    ''' <summary>
    ''' Only Caramel is given a value, so the others follow by position: DarkSide is 18,
    ''' Office2007Blue is 20 and MetropolisDark is 42. Inserting a member anywhere but the end
    ''' shifts every code after it. Zero is not a member.
    ''' </summary>
    Public Enum SystemLayoutName
        Caramel = 1
        MoneyTwins
        Lilian
        TheAsphaltWorld
        iMaginary
        Black
        Blue
        Coffee
        LiquidSky
        LondonLiquidSky
        GlassOceans
        Stardust
        Xmas2008Blue
        Valentine
        McSkin
        Summer2008
        Pumpkin
        DarkSide
        Springtime
        Office2007Blue
        Office2007Black
        Office2007Silver
        Office2007Green
        Office2007Pink
        Office2010Blue
        Office2010Black
        Office2010Silver
        Darkroom
        DevExpressStyle
        Foggy
        HighContrast
        Seven
        SevenClassic
        Sharp
        SharpPlus
        DevExpressDarkStyle
        VS2010
        Office2013
        Whiteprint
        Blueprint
        Metropolis
        MetropolisDark
    End Enum

    ''' <summary>
    ''' Numbered by position from PellaNo = 1 to DesignVillage = 20. New malls must go at the end
    ''' so stored codes keep their meaning.
    ''' </summary>
    Public Enum SystemMallName
        PellaNo = 1
        EmpireShoppingGallery
        TheMines
        SungeiWangPlaza
        QueensBayMall
        GurneyPlaza
        ParadigmMall
        KLIA2
        JohorPremiumOutlets
        NEX
        WestCoastPlaza
        NUSentral
        BangsarVillage
        AtriaShoppingGallery
        EastCoastMall
        QuillCityMall
        theStarling
        RENNOTIXCityMall
        BedokMall
        DesignVillage
    End Enum

    ''' <summary>
    ''' A single member with value 1. Any other code reaching GetSystemBrandOutletName still
    ''' resolves, through its Case Else.
    ''' </summary>
    Public Enum SystemBrandOutletName
        Valmebex = 1
    End Enum

    ''' <summary>
    ''' A single member with value 1. GetCultureInfoName's Case Else maps every other code to the
    ''' same culture.
    ''' </summary>
    Public Enum CultureInfoName
        enUS = 1
    End Enum

    ''' <summary>
    ''' Returns the spaced form of the layout name. Most names only gain spaces between words, for
    ''' example Office2007Blue (20) gives "Office 2007 Blue". VS2010 and McSkin come back unchanged.
    ''' </summary>
    Public Shared Function GetSystemLayoutName(ByVal enumLayout As SystemLayoutName) As String
        Dim strLayoutName As String

        ' Every branch assigns strLayoutName, so the Return below never sees an unassigned
        ' variable.
        Select Case enumLayout
            Case SystemLayoutName.Caramel
                strLayoutName = "Caramel"

            Case SystemLayoutName.MoneyTwins
                strLayoutName = "Money Twins"

            Case SystemLayoutName.Lilian
                strLayoutName = "Lilian"

            Case SystemLayoutName.TheAsphaltWorld
                strLayoutName = "The Asphalt World"

            Case SystemLayoutName.iMaginary
                strLayoutName = "iMaginary"

            Case SystemLayoutName.Black
                strLayoutName = "Black"

            Case SystemLayoutName.Blue
                strLayoutName = "Blue"

            Case SystemLayoutName.Coffee
                strLayoutName = "Coffee"

            Case SystemLayoutName.LiquidSky
                strLayoutName = "Liquid Sky"

            Case SystemLayoutName.LondonLiquidSky
                strLayoutName = "London Liquid Sky"

            Case SystemLayoutName.GlassOceans
                strLayoutName = "Glass Oceans"

            Case SystemLayoutName.Stardust
                strLayoutName = "Stardust"

            Case SystemLayoutName.Xmas2008Blue
                strLayoutName = "Xmas 2008 Blue"

            Case SystemLayoutName.Valentine
                strLayoutName = "Valentine"

            Case SystemLayoutName.McSkin
                strLayoutName = "McSkin"

            Case SystemLayoutName.Summer2008
                strLayoutName = "Summer 2008"

            Case SystemLayoutName.Pumpkin
                strLayoutName = "Pumpkin"

            Case SystemLayoutName.DarkSide
                strLayoutName = "Dark Side"

            Case SystemLayoutName.Springtime
                strLayoutName = "Springtime"

            Case SystemLayoutName.Office2007Blue
                strLayoutName = "Office 2007 Blue"

            Case SystemLayoutName.Office2007Black
                strLayoutName = "Office 2007 Black"

            Case SystemLayoutName.Office2007Silver
                strLayoutName = "Office 2007 Silver"

            Case SystemLayoutName.Office2007Green
                strLayoutName = "Office 2007 Green"

            Case SystemLayoutName.Office2007Pink
                strLayoutName = "Office 2007 Pink"

            Case SystemLayoutName.Office2010Blue
                strLayoutName = "Office 2010 Blue"

            Case SystemLayoutName.Office2010Black
                strLayoutName = "Office 2010 Black"

            Case SystemLayoutName.Office2010Silver
                strLayoutName = "Office 2010 Silver"

            Case SystemLayoutName.Darkroom
                strLayoutName = "Darkroom"

            Case SystemLayoutName.DevExpressStyle
                strLayoutName = "DevExpress Style"

            Case SystemLayoutName.Foggy
                strLayoutName = "Foggy"

            Case SystemLayoutName.HighContrast
                strLayoutName = "High Contrast"

            Case SystemLayoutName.Seven
                strLayoutName = "Seven"

            Case SystemLayoutName.SevenClassic
                strLayoutName = "Seven Classic"

            Case SystemLayoutName.Sharp
                strLayoutName = "Sharp"

            Case SystemLayoutName.SharpPlus
                strLayoutName = "Sharp Plus"

            Case SystemLayoutName.DevExpressDarkStyle
                strLayoutName = "DevExpress Dark Style"

            Case SystemLayoutName.VS2010
                strLayoutName = "VS2010"

            Case SystemLayoutName.Office2013
                strLayoutName = "Office 2013"

            Case SystemLayoutName.Whiteprint
                strLayoutName = "Whiteprint"

            Case SystemLayoutName.Blueprint
                strLayoutName = "Blueprint"

            Case SystemLayoutName.Metropolis
                strLayoutName = "Metropolis"

            Case SystemLayoutName.MetropolisDark
                strLayoutName = "Metropolis Dark"

            ' Fallback for codes outside 1 to 42. It gives the same text as DarkSide (18), so a 0
            ' or a 43 shows the "Dark Side" layout and is never reported as an error.
            Case Else
                strLayoutName = "Dark Side"

        End Select

        Return strLayoutName

    End Function

    ''' <summary>
    ''' Returns the spaced mall name. The default below shares its result with PellaNo, so from the
    ''' returned string alone a code of 1 can't be told from an unknown one.
    ''' </summary>
    Public Shared Function GetSystemMallName(ByVal enumMall As SystemMallName) As String
        Dim strMallName As String

        ' Each case returns the mall name with spaces between its words. Capitals are kept as they
        ' stand, so theStarling gives "the Starling" with a lower-case "the", and KLIA2 and NEX
        ' stay unspaced.
        Select Case enumMall
            Case SystemMallName.PellaNo
                strMallName = "PellaNo"

            Case SystemMallName.EmpireShoppingGallery
                strMallName = "Empire Shopping Gallery"

            Case SystemMallName.TheMines
                strMallName = "The Mines"

            Case SystemMallName.SungeiWangPlaza
                strMallName = "Sungei Wang Plaza"

            Case SystemMallName.QueensBayMall
                strMallName = "Queens Bay Mall"

            Case SystemMallName.GurneyPlaza
                strMallName = "Gurney Plaza"

            Case SystemMallName.ParadigmMall
                strMallName = "Paradigm Mall"

            Case SystemMallName.KLIA2
                strMallName = "KLIA2"

            Case SystemMallName.JohorPremiumOutlets
                strMallName = "Johor Premium Outlets"

            Case SystemMallName.NEX
                strMallName = "NEX"

            Case SystemMallName.WestCoastPlaza
                strMallName = "West Coast Plaza"

            Case SystemMallName.NUSentral
                strMallName = "NU Sentral"

            Case SystemMallName.BangsarVillage
                strMallName = "Bangsar Village"

            Case SystemMallName.AtriaShoppingGallery
                strMallName = "Atria Shopping Gallery"

            Case SystemMallName.EastCoastMall
                strMallName = "East Coast Mall"

            Case SystemMallName.QuillCityMall
                strMallName = "Quill City Mall"

            Case SystemMallName.theStarling
                strMallName = "the Starling"

            Case SystemMallName.RENNOTIXCityMall
                strMallName = "RENNOTIX City Mall"

            Case SystemMallName.BedokMall
                strMallName = "Bedok Mall"

            Case SystemMallName.DesignVillage
                strMallName = "Design Village"

            ' Unknown codes, including 0, are treated as PellaNo.
            Case Else
                strMallName = "PellaNo"

        End Select

        Return strMallName

    End Function

    ''' <summary>
    ''' There is a single outlet, so every input, valid or not, gives "Valmebex".
    ''' </summary>
    Public Shared Function GetSystemBrandOutletName(ByVal enumBrandOutlet As SystemBrandOutletName) As String
        Dim strBrandOutlet As String

        Select Case enumBrandOutlet
            Case SystemBrandOutletName.Valmebex
                strBrandOutlet = "Valmebex"

            Case Else
                strBrandOutlet = "Valmebex"

        End Select

        Return strBrandOutlet

    End Function

    ''' <summary>
    ''' Returns a culture name in the standard language-REGION form. Both branches give "en-US", so
    ''' the result does not depend on the input.
    ''' </summary>
    Public Shared Function GetCultureInfoName(ByVal enumCultureInfo As CultureInfoName) As String
        Dim strCultureInfoName As String

        Select Case enumCultureInfo
            Case CultureInfoName.enUS
                strCultureInfoName = "en-US"

            Case Else
                strCultureInfoName = "en-US"

        End Select

        Return strCultureInfoName

    End Function

    ''' <summary>
    ''' These three hold text, not enum codes, and nothing in this class checks that they match a
    ''' string the Get functions can return.
    ''' </summary>
    Public Property UserCultureInfo As String
    Public Property UserLayoutName As String
    Public Property MallName As String

End Class
