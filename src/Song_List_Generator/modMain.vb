' Holds the program's shared state, the saved settings and the startup sequence. Main shows the
' splash, runs the main form, and calls SaveConfig only after that form closes. LoadConfig first
' assigns defaults to Config and then overwrites fields from a delimited text file beside the
' executable. SaveConfig writes the same fields in the same order, so the two sequences must be
' changed together. Public module fields are visible across the project, so Config, dtFiles,
' dvSongs and Progress each act as a single shared instance.
Namespace Song_List_Generator
Module modMain

    Public Const FreeVersion As Boolean = True
    Public Const UnregisteredLimit As Long = 1000
    Public S As String
    Public X As Long

    Public Cancelled As Boolean
    Public CurrentRecord As Long
    ''' <summary>
    ''' Created when the module is first accessed, so it already exists before any code adds rows to
    ''' it.
    ''' </summary>
    Public dtFiles As New dsFiles.FilesDataTable
    ''' <summary>
    ''' Holds Nothing until it is assigned.
    ''' </summary>
    Public dvSongs As DataView

    ''' <summary>
    ''' One progress form shared by all callers rather than a new form per task.
    ''' </summary>
    Public Progress As New frmProgress

    Public Config As New ConfigurationType
    ''' <summary>
    ''' Built from the startup folder, so saving needs write access to the executable's folder.
    ''' </summary>
    Public ConfigPath As String = Application.StartupPath & "\Config.txt"
    ''' <summary>
    ''' A value type, so copying Config into a local variable copies every field, and changes to
    ''' that copy do not reach the module's Config.
    ''' </summary>
    Public Structure ConfigurationType
        Dim ImportPath As String
        Dim ImportTitleFormat As TitleFormat
        Dim CustomMessageLEFT As String
        Dim CustomMessageRIGHT As String

        ''' <summary>
        ''' The fields from ImportSubFolders through ImportAutoCapitalize are neither written nor
        ''' read. They keep the defaults LoadConfig sets, plus any changes made during the current
        ''' run.
        ''' </summary>
        Dim ImportSubFolders As Boolean
        Dim ImportClearCurrentList As Boolean
        Dim ImportAll As Boolean
        Dim ImportFilter As Boolean
        Dim ImportFilterSearchText As String
        Dim ImportFilterSearchField As String
        Dim ImportDateCheck As Boolean
        Dim ImportDateCheckMinDate As Date
        Dim ImportAutoConvertUnderscores As Boolean
        Dim ImportAutoCapitalize As Boolean
        Dim BookPageColumnCount As Integer
        Dim BookDataColumnCount As Integer
        Dim BookSortByField As String
        Dim BookUseUniqueSongs As Boolean
        Dim BookUseArtistGrouping As Boolean
        Dim BookDataColumn1Field As String
        Dim BookDataColumn2Field As String
        Dim BookDataColumn3Field As String
        Dim BookDataColumn1Align As Integer
        Dim BookDataColumn2Align As Integer
        Dim BookDataColumn3Align As Integer
        Dim BookDataColumn1Width As Integer
        Dim BookDataColumn2Width As Integer
        Dim BookDataColumn3Width As Integer
        Dim BookFontSize As Integer
        Dim BookLimitVersions As Boolean
        Dim BookVersionsLimit As Integer
        Dim BookPreset As Integer
        Dim PageSizeWidth As Single
        Dim PageSizeHeight As Single
        Dim PageMarginTop As Single
        Dim PageMarginBottom As Single
        Dim PageMarginLeft As Single
        Dim PageMarginRight As Single
        Dim PageFlipEvenPageMargins As Boolean
        Dim PageShowDatePrinted As Boolean
        Dim PageShowPageNumbers As Boolean
        Dim PageULFontName As String
        Dim PageURFontName As String
        Dim PageShowBookType As Boolean
        Dim PageUseStandardVisualStyle As Boolean
        Dim ImportExcludeFilter As Boolean
        Dim ImportExcludeFilterText As String

        Dim FreeVersionStillValid As Boolean

    End Structure
    ''' <summary>
    ''' Defaults are assigned before any reading, so a missing file, or a read that fails partway,
    ''' leaves valid defaults in every field that was not read.
    ''' </summary>
    Public Sub LoadConfig()

        ' configure default values.
        Config.BookPreset = 1
        ' The column counts, sort field, unique and grouping flags, column fields, alignments,
        ' widths and version-limit settings get no default here. Without a file they stay zero,
        ' False or Nothing.
        Config.BookFontSize = 0
        Config.CustomMessageLEFT = ""
        Config.CustomMessageRIGHT = ""

        Config.ImportPath = ""
        Config.ImportSubFolders = True
        Config.ImportTitleFormat = TitleFormat.MP3G_Standard
        Config.ImportAll = True
        Config.ImportFilter = False
        Config.ImportFilterSearchText = ""
        Config.ImportFilterSearchField = "Title"
        Config.ImportDateCheck = False
        ' Uses the moment LoadConfig runs, so the default changes every launch.
        Config.ImportDateCheckMinDate = Now
        Config.ImportAutoConvertUnderscores = True
        Config.ImportAutoCapitalize = True
        Config.ImportClearCurrentList = True

        Config.PageSizeWidth = 8.5
        Config.PageSizeHeight = 11
        Config.PageMarginTop = 0.8
        Config.PageMarginBottom = 1
        Config.PageMarginLeft = 0.8
        Config.PageMarginRight = 0.8
        Config.PageFlipEvenPageMargins = False
        Config.PageShowDatePrinted = True
        Config.PageShowPageNumbers = True
        Config.PageULFontName = "Arial"
        Config.PageURFontName = "Arial"
        Config.PageShowBookType = True
        Config.PageUseStandardVisualStyle = True

        Config.ImportExcludeFilter = False
        Config.ImportExcludeFilterText = ""

        Config.FreeVersionStillValid = True

        ' then load or use the defaults.
        Try
            ' With no file, nothing is read and every default stands.
            If IO.File.Exists(ConfigPath) Then
                ' Fixed file number 1 is also used by SaveConfig, so the two must not overlap.
                FileOpen(1, ConfigPath, OpenMode.Input, OpenAccess.Default, OpenShare.Default)
                ' Each Input call reads the next delimited value and converts it to the target
                ' field's type. The order must match SaveConfig exactly, or every later value
                ' lands in the wrong field. For example, a file that ends after
                ' ImportExcludeFilter raises an error on the next Input. The fields read so far
                ' keep their file values, and FreeVersionStillValid and ImportExcludeFilterText
                ' keep their defaults.
                Input(1, Config.ImportPath)
                Input(1, Config.CustomMessageLEFT)
                Input(1, Config.CustomMessageRIGHT)
                Input(1, Config.ImportTitleFormat)
                Input(1, Config.BookPreset)
                Input(1, Config.BookPageColumnCount)
                Input(1, Config.BookDataColumnCount)
                Input(1, Config.BookSortByField)
                Input(1, Config.BookUseUniqueSongs)
                Input(1, Config.BookUseArtistGrouping)
                Input(1, Config.BookDataColumn1Field)
                Input(1, Config.BookDataColumn2Field)
                Input(1, Config.BookDataColumn3Field)
                Input(1, Config.BookDataColumn1Align)
                Input(1, Config.BookDataColumn2Align)
                Input(1, Config.BookDataColumn3Align)
                Input(1, Config.BookDataColumn1Width)
                Input(1, Config.BookDataColumn2Width)
                Input(1, Config.BookDataColumn3Width)
                Input(1, Config.BookFontSize)
                Input(1, Config.BookLimitVersions)
                Input(1, Config.BookVersionsLimit)
                Input(1, Config.PageSizeWidth)
                Input(1, Config.PageSizeHeight)
                Input(1, Config.PageMarginTop)
                Input(1, Config.PageMarginBottom)
                Input(1, Config.PageMarginLeft)
                Input(1, Config.PageMarginRight)
                Input(1, Config.PageFlipEvenPageMargins)
                Input(1, Config.PageShowDatePrinted)
                Input(1, Config.PageShowPageNumbers)
                Input(1, Config.PageULFontName)
                Input(1, Config.PageURFontName)
                Input(1, Config.PageShowBookType)
                Input(1, Config.PageUseStandardVisualStyle)
                Input(1, Config.ImportExcludeFilter)
                Input(1, Config.ImportExcludeFilterText)
                Input(1, Config.FreeVersionStillValid)
            End If
        Catch ex As Exception
        End Try
        ' Outside the Try, so it runs whether reading succeeded, failed, or the file was absent.
        FileClose(1)
    End Sub
    ''' <summary>
    ''' Writes the fields through Write, which quotes strings and delimits values so Input can read
    ''' them back. There is no error handling, so any IO failure propagates to the caller.
    ''' </summary>
    Public Sub SaveConfig()
        If IO.File.Exists(ConfigPath) Then IO.File.Delete(ConfigPath)
        FileOpen(1, ConfigPath, OpenMode.Output, OpenAccess.Write, OpenShare.Default)
        Write(1, Config.ImportPath)
        Write(1, Config.CustomMessageLEFT)
        Write(1, Config.CustomMessageRIGHT)
        Write(1, Config.ImportTitleFormat)
        Write(1, Config.BookPreset)
        Write(1, Config.BookPageColumnCount)
        Write(1, Config.BookDataColumnCount)
        Write(1, Config.BookSortByField)
        Write(1, Config.BookUseUniqueSongs)
        Write(1, Config.BookUseArtistGrouping)
        Write(1, Config.BookDataColumn1Field)
        Write(1, Config.BookDataColumn2Field)
        Write(1, Config.BookDataColumn3Field)
        Write(1, Config.BookDataColumn1Align)
        Write(1, Config.BookDataColumn2Align)
        Write(1, Config.BookDataColumn3Align)
        Write(1, Config.BookDataColumn1Width)
        Write(1, Config.BookDataColumn2Width)
        Write(1, Config.BookDataColumn3Width)
        Write(1, Config.BookFontSize)
        Write(1, Config.BookLimitVersions)
        Write(1, Config.BookVersionsLimit)
        Write(1, Config.PageSizeWidth)
        Write(1, Config.PageSizeHeight)
        Write(1, Config.PageMarginTop)
        Write(1, Config.PageMarginBottom)
        Write(1, Config.PageMarginLeft)
        Write(1, Config.PageMarginRight)
        Write(1, Config.PageFlipEvenPageMargins)
        Write(1, Config.PageShowDatePrinted)
        Write(1, Config.PageShowPageNumbers)
        Write(1, Config.PageULFontName)
        Write(1, Config.PageURFontName)
        Write(1, Config.PageShowBookType)
        Write(1, Config.PageUseStandardVisualStyle)
        Write(1, Config.ImportExcludeFilter)
        Write(1, Config.ImportExcludeFilterText)
        ' Last value in the file; LoadConfig reads it last as well.
        Write(1, Config.FreeVersionStillValid)
        FileClose(1)

    End Sub

    Public Sub Main()

        ' Must run before any form is created for visual styles to apply to it.
        Application.EnableVisualStyles()

        Dim Splash As New frmSplash
        Splash.Show()
        ' No message loop exists yet. Refresh and DoEvents paint the splash now, so it is visible
        ' while frmMAIN is constructed.
        Splash.Refresh()
        Application.DoEvents()

        Dim frmMAIN As New frmMAIN
        ' Blocks until frmMAIN closes.
        Application.Run(frmMAIN)

        ' Reached only after the main form closes normally, so settings changed during the session
        ' are persisted here. An unhandled exception earlier skips saving.
        SaveConfig()
    End Sub

End Module
End Namespace
