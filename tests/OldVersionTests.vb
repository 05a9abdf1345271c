''' <summary>
''' J1: the earlier version's Config.txt, read into the settings at start and deleted; the earlier
''' version's book dialog.
''' </summary>
Public Class OldVersionTests

    <Fact>
    Public Sub StartUpgradesTheEarlierVersionsConfigFileOnce()
        ' LoadConfig fills modMain.Config, the fields are set to values other than the defaults,
        ' and SaveConfig writes them to ConfigPath. Only then is the main window shown, and the
        ' asserts check that its start copied each value into My.Settings.
        Dim configFile As String = Nothing
        Reset()
        Dim main As frmMAIN = Nothing
        OnUI(Sub()
                 configFile = Song_List_Generator.modMain.ConfigPath
                 Song_List_Generator.modMain.LoadConfig()
                 With Song_List_Generator.modMain.Config
                     .ImportPath = "C:\Karaoke Songs"
                     .CustomMessageLEFT = "Left, header"
                     .CustomMessageRIGHT = "Right header"
                     .ImportTitleFormat = TitleFormat.KMA_File
                     .BookPreset = 4
                     .BookPageColumnCount = 3
                     .BookDataColumnCount = 2
                     .BookSortByField = "Title"
                     .BookDataColumn1Field = "Artist"
                     .BookDataColumn2Field = "Versions"
                     .BookDataColumn3Width = 20
                     .BookFontSize = 9
                     .BookLimitVersions = True
                     .BookVersionsLimit = 5
                     .PageSizeWidth = 8.25
                     .PageMarginRight = 0.5
                     .PageShowPageNumbers = False
                     .PageURFontName = "Courier New"
                     .PageUseStandardVisualStyle = False
                     .ImportExcludeFilter = True
                     .ImportExcludeFilterText = "live"
                 End With
                 Song_List_Generator.modMain.SaveConfig()
                 main = My.MyProject.Forms.frmMAIN
                 main.Show()
             End Sub)

        With My.Settings
            Assert.Equal("C:\Karaoke Songs", .ImportPath)
            Assert.Equal("Left, header", .BookHeaderTextLeft)
            Assert.Equal("Right header", .BookHeaderTextRight)
            ' TitleFormat.KMA_File must arrive as the number 7.
            Assert.Equal(7, .ImportTitleFormat)
            Assert.Equal({4, 3, 2}, {.BookPreset, .BookPageColumnCount, .BookDataColumnCount})
            Assert.Equal({"Title", "Artist", "Versions"}, {.BookSortByField, .BookDataColumn1Field, .BookDataColumn2Field})
            Assert.Equal({9, 20, 5}, {.BookFontSize, .BookDataColumn3Width, .BookVersionsLimit})
            Assert.True(.BookVersionsLimited)
            ' The page height 11, the left font Arial, PageShowBookType and BookVisualStyle 1 are
            ' checked although none were set above.
            Assert.Equal({8.25D, 11D, 0.5D}, {.PageSizeWidth, .PageSizeHeight, .PageMarginRight})
            Assert.False(.PageShowPageNumbers)
            Assert.Equal({"Arial", "Courier New"}, {.BookHeaderTextFontLeft, .BookHeaderTextFontRight})
            Assert.True(.PageShowBookType)
            Assert.Equal(1, .BookVisualStyle)
            Assert.True(.ImportExcludeFilter)
            Assert.Equal("live", .ImportExcludeFilterText)
            Assert.True(.OldConfigFileLoaded)
        End With
        ' The file must be gone after it is read, with OldConfigFileLoaded set.
        Assert.False(File.Exists(configFile))

        ' Once upgraded, a Config.txt found at a later start is left alone.
        OnUI(Sub()
                 ' A new Config.txt with another ImportPath is written, and a new main window is
                 ' shown. Because the upgrade already happened, the file stays and ImportPath
                 ' keeps its first value.
                 main.Close()
                 Song_List_Generator.modMain.Config.ImportPath = "D:\Other"
                 Song_List_Generator.modMain.SaveConfig()
                 My.MyProject.Forms.frmMAIN.Show()
             End Sub)
        Assert.Equal("C:\Karaoke Songs", My.Settings.ImportPath)
        Assert.True(File.Exists(configFile))
    End Sub

    <Fact>
    Public Sub EarlierBookDialogsPresetsSetTheirColumns()
        Reset()
        Dim shown As New List(Of String)
        OnUI(Sub()
                 Song_List_Generator.modMain.LoadConfig()
                 ' Each preset is tried with BookFontSize 0. Preset 7 must give 4 page columns at
                 ' size 7 with panelDC3 hidden, and preset 3 must give 1 column at size 11 with it
                 ' shown.
                 For Each preset As Integer In {7, 3}
                     Song_List_Generator.modMain.Config.BookPreset = preset
                     Song_List_Generator.modMain.Config.BookFontSize = 0
                     Dim book As New Song_List_Generator.frmGenerateBook
                     book.Show()
                     shown.Add(book.ddlPageColumnCount.Text & " " & book.ddlFontSize.Text & " " & book.panelDC3.Visible)
                     ' After the last generate, Config.BookDataColumnCount is 3, so the dialog
                     ' writes its choices back to modMain.Config.
                     book.cmdGenerate.PerformClick()
                 Next
             End Sub)
        Assert.Equal({"4 7 False", "1 11 True"}, shown)
        Assert.Equal(3, Song_List_Generator.modMain.Config.BookDataColumnCount)
    End Sub
End Class
