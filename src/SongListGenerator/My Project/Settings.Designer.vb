'------------------------------------------------------------------------------
' The program's settings: one typed property for each value the program keeps between runs.
' User-scoped values are saved per user; the web-service address is application-scoped and
' read from SongListGenerator.exe.config.
'------------------------------------------------------------------------------

Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ImportPath() As String
            Get
                Return CType(Me("ImportPath"), String)
            End Get
            Set(ByVal value As String)
                Me("ImportPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ImportSubFolders() As Boolean
            Get
                Return CType(Me("ImportSubFolders"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ImportSubFolders") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("3")> _
        Public Property ImportTitleFormat() As Integer
            Get
                Return CType(Me("ImportTitleFormat"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ImportTitleFormat") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ImportAll() As Boolean
            Get
                Return CType(Me("ImportAll"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ImportAll") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ImportFilter() As Boolean
            Get
                Return CType(Me("ImportFilter"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ImportFilter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ImportFilterSearchText() As String
            Get
                Return CType(Me("ImportFilterSearchText"), String)
            End Get
            Set(ByVal value As String)
                Me("ImportFilterSearchText") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Title")> _
        Public Property ImportFilterSearchField() As String
            Get
                Return CType(Me("ImportFilterSearchField"), String)
            End Get
            Set(ByVal value As String)
                Me("ImportFilterSearchField") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ImportDateCheck() As Boolean
            Get
                Return CType(Me("ImportDateCheck"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ImportDateCheck") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("2000-01-01")> _
        Public Property ImportDateCheckMinDate() As Date
            Get
                Return CType(Me("ImportDateCheckMinDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("ImportDateCheckMinDate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ImportAutoConvertUnderscores() As Boolean
            Get
                Return CType(Me("ImportAutoConvertUnderscores"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ImportAutoConvertUnderscores") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ImportAutoCapitalize() As Boolean
            Get
                Return CType(Me("ImportAutoCapitalize"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ImportAutoCapitalize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ImportClearCurrentList() As Boolean
            Get
                Return CType(Me("ImportClearCurrentList"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ImportClearCurrentList") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ImportExcludeFilter() As Boolean
            Get
                Return CType(Me("ImportExcludeFilter"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ImportExcludeFilter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ImportExcludeFilterText() As String
            Get
                Return CType(Me("ImportExcludeFilterText"), String)
            End Get
            Set(ByVal value As String)
                Me("ImportExcludeFilterText") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Artist, Title, DiscID")> _
        Public Property GridSortFilter() As String
            Get
                Return CType(Me("GridSortFilter"), String)
            End Get
            Set(ByVal value As String)
                Me("GridSortFilter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property WindowMaximized() As Boolean
            Get
                Return CType(Me("WindowMaximized"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("WindowMaximized") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property SettingsUpgraded() As Boolean
            Get
                Return CType(Me("SettingsUpgraded"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SettingsUpgraded") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property OldConfigFileLoaded() As Boolean
            Get
                Return CType(Me("OldConfigFileLoaded"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("OldConfigFileLoaded") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property BookPreset() As Integer
            Get
                Return CType(Me("BookPreset"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BookPreset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property BookFontSize() As Integer
            Get
                Return CType(Me("BookFontSize"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BookFontSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property BookArtistFontSize() As Integer
            Get
                Return CType(Me("BookArtistFontSize"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BookArtistFontSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property BookArtistItalics() As Boolean
            Get
                Return CType(Me("BookArtistItalics"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("BookArtistItalics") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property BookSkipDupeTitles() As Boolean
            Get
                Return CType(Me("BookSkipDupeTitles"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("BookSkipDupeTitles") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("4")> _
        Public Property BookPageColumnCount() As Integer
            Get
                Return CType(Me("BookPageColumnCount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BookPageColumnCount") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Artist")> _
        Public Property BookSortByField() As String
            Get
                Return CType(Me("BookSortByField"), String)
            End Get
            Set(ByVal value As String)
                Me("BookSortByField") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property BookUseArtistGrouping() As Boolean
            Get
                Return CType(Me("BookUseArtistGrouping"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("BookUseArtistGrouping") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property BookUseUniqueSongs() As Boolean
            Get
                Return CType(Me("BookUseUniqueSongs"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("BookUseUniqueSongs") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property BookDataColumnCount() As Integer
            Get
                Return CType(Me("BookDataColumnCount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BookDataColumnCount") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Title")> _
        Public Property BookDataColumn1Field() As String
            Get
                Return CType(Me("BookDataColumn1Field"), String)
            End Get
            Set(ByVal value As String)
                Me("BookDataColumn1Field") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Artist")> _
        Public Property BookDataColumn2Field() As String
            Get
                Return CType(Me("BookDataColumn2Field"), String)
            End Get
            Set(ByVal value As String)
                Me("BookDataColumn2Field") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("DiscID")> _
        Public Property BookDataColumn3Field() As String
            Get
                Return CType(Me("BookDataColumn3Field"), String)
            End Get
            Set(ByVal value As String)
                Me("BookDataColumn3Field") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property BookDataColumn1Align() As Integer
            Get
                Return CType(Me("BookDataColumn1Align"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BookDataColumn1Align") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property BookDataColumn2Align() As Integer
            Get
                Return CType(Me("BookDataColumn2Align"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BookDataColumn2Align") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("2")> _
        Public Property BookDataColumn3Align() As Integer
            Get
                Return CType(Me("BookDataColumn3Align"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BookDataColumn3Align") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("100")> _
        Public Property BookDataColumn1Width() As Integer
            Get
                Return CType(Me("BookDataColumn1Width"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BookDataColumn1Width") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property BookDataColumn2Width() As Integer
            Get
                Return CType(Me("BookDataColumn2Width"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BookDataColumn2Width") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property BookDataColumn3Width() As Integer
            Get
                Return CType(Me("BookDataColumn3Width"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BookDataColumn3Width") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property BookVersionsLimited() As Boolean
            Get
                Return CType(Me("BookVersionsLimited"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("BookVersionsLimited") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("3")> _
        Public Property BookVersionsLimit() As Integer
            Get
                Return CType(Me("BookVersionsLimit"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BookVersionsLimit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property BookVersionsUsePreferred() As Boolean
            Get
                Return CType(Me("BookVersionsUsePreferred"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("BookVersionsUsePreferred") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property BookVersionsPreferred() As String
            Get
                Return CType(Me("BookVersionsPreferred"), String)
            End Get
            Set(ByVal value As String)
                Me("BookVersionsPreferred") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property BookVersionsShowQtyOnLimitExceed() As Boolean
            Get
                Return CType(Me("BookVersionsShowQtyOnLimitExceed"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("BookVersionsShowQtyOnLimitExceed") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property BookHeaderTextLeft() As String
            Get
                Return CType(Me("BookHeaderTextLeft"), String)
            End Get
            Set(ByVal value As String)
                Me("BookHeaderTextLeft") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property BookHeaderTextRight() As String
            Get
                Return CType(Me("BookHeaderTextRight"), String)
            End Get
            Set(ByVal value As String)
                Me("BookHeaderTextRight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial")> _
        Public Property BookHeaderTextFontLeft() As String
            Get
                Return CType(Me("BookHeaderTextFontLeft"), String)
            End Get
            Set(ByVal value As String)
                Me("BookHeaderTextFontLeft") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial")> _
        Public Property BookHeaderTextFontRight() As String
            Get
                Return CType(Me("BookHeaderTextFontRight"), String)
            End Get
            Set(ByVal value As String)
                Me("BookHeaderTextFontRight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property BookVisualStyle() As Integer
            Get
                Return CType(Me("BookVisualStyle"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BookVisualStyle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("5")> _
        Public Property BookDataIndent() As Integer
            Get
                Return CType(Me("BookDataIndent"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BookDataIndent") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property BookShowColumnHeaders() As Boolean
            Get
                Return CType(Me("BookShowColumnHeaders"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("BookShowColumnHeaders") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property BookTonerSaver() As Boolean
            Get
                Return CType(Me("BookTonerSaver"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("BookTonerSaver") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property BookBWinkSaver() As Boolean
            Get
                Return CType(Me("BookBWinkSaver"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("BookBWinkSaver") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property BookBWuseHorizontalLines() As Boolean
            Get
                Return CType(Me("BookBWuseHorizontalLines"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("BookBWuseHorizontalLines") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property WordWrapCol1() As Boolean
            Get
                Return CType(Me("WordWrapCol1"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("WordWrapCol1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property WordWrapCol2() As Boolean
            Get
                Return CType(Me("WordWrapCol2"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("WordWrapCol2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property WordWrapCol3() As Boolean
            Get
                Return CType(Me("WordWrapCol3"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("WordWrapCol3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("240")> _
        Public Property GrayLevelLight() As Integer
            Get
                Return CType(Me("GrayLevelLight"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("GrayLevelLight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("205")> _
        Public Property GrayLevelDark() As Integer
            Get
                Return CType(Me("GrayLevelDark"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("GrayLevelDark") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("8.5")> _
        Public Property PageSizeWidth() As Decimal
            Get
                Return CType(Me("PageSizeWidth"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("PageSizeWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("11")> _
        Public Property PageSizeHeight() As Decimal
            Get
                Return CType(Me("PageSizeHeight"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("PageSizeHeight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0.8")> _
        Public Property PageMarginTop() As Decimal
            Get
                Return CType(Me("PageMarginTop"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("PageMarginTop") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property PageMarginBottom() As Decimal
            Get
                Return CType(Me("PageMarginBottom"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("PageMarginBottom") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0.8")> _
        Public Property PageMarginLeft() As Decimal
            Get
                Return CType(Me("PageMarginLeft"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("PageMarginLeft") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0.8")> _
        Public Property PageMarginRight() As Decimal
            Get
                Return CType(Me("PageMarginRight"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("PageMarginRight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property PageFlipEvenPageMargins() As Boolean
            Get
                Return CType(Me("PageFlipEvenPageMargins"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PageFlipEvenPageMargins") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property PageShowDatePrinted() As Boolean
            Get
                Return CType(Me("PageShowDatePrinted"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PageShowDatePrinted") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property PageShowPageNumbers() As Boolean
            Get
                Return CType(Me("PageShowPageNumbers"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PageShowPageNumbers") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property PageShowBookType() As Boolean
            Get
                Return CType(Me("PageShowBookType"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PageShowBookType") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")> _
        Public Property CCArtistBarForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CCArtistBarForeColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("CCArtistBarForeColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("LightSteelBlue")> _
        Public Property CCArtistBarBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CCArtistBarBackColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("CCArtistBarBackColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")> _
        Public Property CCBookTitleForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CCBookTitleForeColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("CCBookTitleForeColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("LightSteelBlue")> _
        Public Property CCBookTitleBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CCBookTitleBackColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("CCBookTitleBackColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("White")> _
        Public Property CCColumnHeadersForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CCColumnHeadersForeColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("CCColumnHeadersForeColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("MidnightBlue")> _
        Public Property CCColumnHeadersBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CCColumnHeadersBackColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("CCColumnHeadersBackColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("MidnightBlue")> _
        Public Property CCLeftMessageForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CCLeftMessageForeColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("CCLeftMessageForeColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Transparent")> _
        Public Property CCLeftMessageBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CCLeftMessageBackColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("CCLeftMessageBackColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("MidnightBlue")> _
        Public Property CCRightMessageForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CCRightMessageForeColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("CCRightMessageForeColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Transparent")> _
        Public Property CCRightMessageBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CCRightMessageBackColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("CCRightMessageBackColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")> _
        Public Property CCSongDataForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CCSongDataForeColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("CCSongDataForeColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Transparent")> _
        Public Property CCSongDataBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CCSongDataBackColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("CCSongDataBackColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")> _
        Public Property CCSongDataAltForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CCSongDataAltForeColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("CCSongDataAltForeColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Azure")> _
        Public Property CCSongDataAltBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CCSongDataAltBackColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("CCSongDataAltBackColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SLLoginEmail() As String
            Get
                Return CType(Me("SLLoginEmail"), String)
            End Get
            Set(ByVal value As String)
                Me("SLLoginEmail") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SLLoginPassword() As String
            Get
                Return CType(Me("SLLoginPassword"), String)
            End Get
            Set(ByVal value As String)
                Me("SLLoginPassword") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property SLLoginSavePassword() As Boolean
            Get
                Return CType(Me("SLLoginSavePassword"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SLLoginSavePassword") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8731/webservices/WebServices.asmx")> _
        Public ReadOnly Property Song_List_Generator_com_privitrasystems_www_WebServices() As String
            Get
                Return CType(Me("Song_List_Generator_com_privitrasystems_www_WebServices"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.My.MySettings
            Get
                Return Global.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
