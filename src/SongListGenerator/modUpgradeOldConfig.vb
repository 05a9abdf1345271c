' Moves settings from an old plain-text Config.txt next to the executable into My.Settings, then
' deletes that file. Values are read by position with the legacy Input statement on file number 1,
' so the order of reads must match the order the values sit in the file. Two of the values are not
' kept as settings and only decide BookVisualStyle. At the end the OldConfigFileLoaded flag is set
' and all settings are saved.
Namespace SongListGenerator
Module modUpgradeOldConfig

    ''' <summary>
    ''' The path is fixed when the module initializes, from the startup folder, so the file is only
    ''' found beside the executable.
    ''' </summary>
    Friend ConfigPath As String = Application.StartupPath & "\Config.txt"
    Friend Sub LoadOldConfigAndDeleteFile()
        Dim UsedSQLFilters As Boolean
        Dim SearchForDupeInstances As Boolean
        ' Any read failure, such as a file that ends early or a value that won't convert, is
        ' swallowed; settings read before the failure keep their new values and the rest keep
        ' their old ones.
        Try
            If System.IO.File.Exists(ConfigPath) Then
                ' File number 1 is also used by the key file routines in modWebServices, so this
                ' must not run while one of them has it open.
                FileOpen(1, ConfigPath, OpenMode.Input)
                'LAST KNOWN GOOD SETTING=========================================================================
                Input(1, My.Settings.ImportPath)

                Input(1, My.Settings.BookHeaderTextLeft)
                Input(1, My.Settings.BookHeaderTextRight)
                Input(1, My.Settings.ImportTitleFormat)
                Input(1, My.Settings.BookPreset)
                Input(1, My.Settings.BookPageColumnCount)
                Input(1, My.Settings.BookDataColumnCount)
                Input(1, My.Settings.BookSortByField)
                Input(1, My.Settings.BookUseUniqueSongs)
                Input(1, My.Settings.BookUseArtistGrouping)
                Input(1, My.Settings.BookDataColumn1Field)
                Input(1, My.Settings.BookDataColumn2Field)
                Input(1, My.Settings.BookDataColumn3Field)
                Input(1, My.Settings.BookDataColumn1Align)
                Input(1, My.Settings.BookDataColumn2Align)
                Input(1, My.Settings.BookDataColumn3Align)
                Input(1, My.Settings.BookDataColumn1Width)
                Input(1, My.Settings.BookDataColumn2Width)
                Input(1, My.Settings.BookDataColumn3Width)
                Input(1, My.Settings.BookFontSize)
                Input(1, My.Settings.BookVersionsLimited)
                Input(1, My.Settings.BookVersionsLimit)
                Input(1, My.Settings.PageSizeWidth)
                Input(1, My.Settings.PageSizeHeight)
                Input(1, My.Settings.PageMarginTop)
                Input(1, My.Settings.PageMarginBottom)
                Input(1, My.Settings.PageMarginLeft)
                Input(1, My.Settings.PageMarginRight)
                Input(1, My.Settings.PageFlipEvenPageMargins)
                Input(1, My.Settings.PageShowDatePrinted)
                Input(1, My.Settings.PageShowPageNumbers)
                Input(1, My.Settings.BookHeaderTextFontLeft)
                Input(1, My.Settings.BookHeaderTextFontRight)
                Input(1, My.Settings.PageShowBookType)
                ' Kept in a local rather than a setting because it only chooses BookVisualStyle
                ' below.
                Input(1, UsedSQLFilters)
                Input(1, My.Settings.ImportExcludeFilter)
                Input(1, My.Settings.ImportExcludeFilterText)
                Input(1, SearchForDupeInstances)
                Input(1, My.Settings.WindowMaximized)
                Input(1, My.Settings.WordWrapCol1)
                Input(1, My.Settings.WordWrapCol2)
                Input(1, My.Settings.WordWrapCol3)
                Input(1, My.Settings.GrayLevelLight)
                Input(1, My.Settings.GrayLevelDark)
                Input(1, My.Settings.BookDataIndent)
                Input(1, My.Settings.BookShowColumnHeaders)
                Input(1, My.Settings.BookTonerSaver)

            End If
        Catch ex As Exception
        End Try

        ' Closed outside the Try so the handle is released even when a read throws.
        FileClose(1)
        Application.DoEvents()
        Try
            System.IO.File.Delete(ConfigPath)
        Catch ex As Exception

        End Try
        ' With no file, or a read that failed before this field, UsedSQLFilters stays False and
        ' the style becomes 1.
        If UsedSQLFilters Then
            My.Settings.BookVisualStyle = 0
        Else
            My.Settings.BookVisualStyle = 1
        End If
        ' Set and saved whether or not a file was found, so the migration is recorded as done
        ' either way.
        My.Settings.OldConfigFileLoaded = True
        My.Settings.Save()
    End Sub

End Module
End Namespace
