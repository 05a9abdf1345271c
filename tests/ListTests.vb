' Drives the main window's list commands through its menu items and buttons, then checks the grid,
' the total label, the recorded messages, the written files and the saved settings. Each test
' starts a window with StartMain, fills it through AddSongs and clicks controls inside OnUI.
' ChooseFile comes before each click that saves, opens or exports a file. GridColumn reads one
' grid column back as text, so that the order after adding, sorting or removing can be compared.
' The last test instead runs the built program as its own mono process and drives its real window
' with xdotool.
Imports NPOI.HSSF.UserModel

''' <summary>J3 to J11, J14, J15, J17: the main window's commands on the list.</summary>
Public Class ListTests

    ''' <summary>
    ''' Collects one cell's text per grid row in display order, so the result follows whatever sort
    ''' the grid applies. In the assertions, column 0 holds the artist, 1 the title, 2 the disc ID
    ''' and 3 the versions.
    ''' </summary>
    Private Function GridColumn(ByVal main As frmMAIN, ByVal column As Integer) As String()
        Dim values As New List(Of String)
        OnUI(Sub()
                 For Each row As DataGridViewRow In main.ugTitles.Rows
                     values.Add(CStr(row.Cells(column).Value))
                 Next
             End Sub)
        Return values.ToArray()
    End Function

    <Fact>
    Public Sub SaveThenOpenSlgFileRoundTripsTheList()
        Dim main As frmMAIN = StartMain()
        Dim file As String = Path.Combine(NewFolder(), "list.slg")
        ' No ChooseFile precedes this click: with an empty list, the expected outcome is only the
        ' message, with no file written.
        OnUI(Sub() main.menuSaveSLG.PerformClick())
        Assert.Equal({"No songs to save"}, Messages)

        ' AddSongs takes triples of artist, title and disc ID, so two songs go in here.
        AddSongs(main, "ABBA", "Waterloo", "SC1001", "ABBA", "Mamma Mia", "PH2002")
        ChooseFile(file)
        OnUI(Sub() main.menuSaveSLG.PerformClick())

        ChooseFile(file)
        ' The two songs are still shown when the file is opened, and the total becomes 4, not 2.
        ' Opening therefore adds the file's rows to the list instead of replacing it.
        OnUI(Sub() main.menuOpenSLG.PerformClick())
        Assert.Equal("4", main.lblTotal.Text)

        ' A window started with the file loads just the saved pair. With the same artist, the
        ' titles set the order: Mamma Mia before Waterloo.
        main = StartMain(file)
        Assert.Equal({"Mamma Mia", "Waterloo"}, GridColumn(main, 1))

        ' A folder of root's, where nobody may write.
        ChooseFile(Path.Combine(NewFolder(), "list.slg"), asNobody:=True)
        ' A failed save must still hide the progress panel and re-enable the toolbar, so an error
        ' cannot leave the window locked.
        OnUI(Sub() main.menuSaveSLG.PerformClick())
        Assert.Equal("An error occurred while saving the list.  The operation could not complete.", Messages.Last())
        Assert.False(main.panelProgress.Visible)
        Assert.True(main.ToolStrip1.Enabled)
    End Sub

    <Fact>
    Public Sub ExportsWriteTheGridRows()
        Dim main As frmMAIN = StartMain()
        ' Queen goes in first, but both exports begin with ABBA, so they follow the grid's sorted
        ' order, not the order of adding.
        AddSongs(main, "Queen", "Bohemian Rhapsody", "SC1", "ABBA", "Waterloo", "PH2")
        Dim folder As String = NewFolder()

        ChooseFile(Path.Combine(folder, "list.xls"))
        OnUI(Sub() main.cmdExportExcel.PerformClick())
        Using stream As New FileStream(Path.Combine(folder, "list.xls"), FileMode.Open)
            Dim sheet = New HSSFWorkbook(stream).GetSheetAt(0)
            ' Row 0 of the sheet holds the column headers, and the songs start at row 1.
            Assert.Equal("Artist", sheet.GetRow(0).GetCell(0).StringCellValue)
            Assert.Equal("ABBA", sheet.GetRow(1).GetCell(0).StringCellValue)
            Assert.Equal("Bohemian Rhapsody", sheet.GetRow(2).GetCell(1).StringCellValue)
        End Using

        ChooseFile(Path.Combine(folder, "list.csv"))
        OnUI(Sub() main.cmdExportCSV.PerformClick())
        ' Unlike the sheet, the CSV has no header line, and every field is quoted.
        Assert.Equal({"""ABBA"",""Waterloo"",""PH2""", """Queen"",""Bohemian Rhapsody"",""SC1"""}, File.ReadAllLines(Path.Combine(folder, "list.csv")))
        Assert.Empty(Messages)

        ' A folder of root's, where nobody may write.
        main = StartMain()
        AddSongs(main, "Queen", "Bohemian Rhapsody", "SC1")
        ' The folder of the earlier exports is reused, but the asNobody switch makes this write
        ' fail. The test then wants exactly one error message and an enabled toolbar.
        ChooseFile(Path.Combine(folder, "other.csv"), asNobody:=True)
        OnUI(Sub() main.cmdExportCSV.PerformClick())
        Assert.Equal({"An error occured while exporting to CSV.  The operation could not complete."}, Messages)
        Assert.True(main.ToolStrip1.Enabled)
    End Sub

    <Fact>
    Public Sub ExcelExportTakesAFullSheetAndRefusesOneRowMore()
        Dim folder As String = NewFolder()
        Dim list As String = Path.Combine(folder, "full.slg")
        ' Writes a list by hand: 65535 Files elements inside a dsFiles root, each with only an
        ' Artist. With the header in row 0, the data fill rows 1 to 65535, so the zero-based
        ' LastRowNum is 65535, the last of the 65,536 rows an .xls sheet can hold.
        File.WriteAllText(list, "<dsFiles>" & String.Concat(Enumerable.Range(0, 65535).Select(Function(i) "<Files><Artist>A" & i & "</Artist></Files>")) & "</dsFiles>")
        Dim main As frmMAIN = StartMain(list)
        ChooseFile(Path.Combine(folder, "full.xls"))
        OnUI(Sub() main.cmdExportExcel.PerformClick())
        Assert.Empty(Messages)
        Using stream As New FileStream(Path.Combine(folder, "full.xls"), FileMode.Open)
            Assert.Equal(65535, New HSSFWorkbook(stream).GetSheetAt(0).LastRowNum)
        End Using

        ' One more song makes 65536 data rows, which with the header would need 65537. The export
        ' must refuse this with a single message.
        AddSongs(main, "ABBA", "Waterloo", "SC1")
        OnUI(Sub() main.cmdExportExcel.PerformClick())
        Assert.StartsWith("Can't export more than 65,535 rows", Messages.Single())
    End Sub

    <Fact>
    Public Sub SortsReorderTheGridAndAreRemembered()
        Dim main As frmMAIN = StartMain()
        ' Songs go in against artist order, yet ABBA comes first, so the grid starts out ordered
        ' by artist.
        AddSongs(main, "Queen", "Another One", "ZZ9", "ABBA", "Waterloo", "AA1")
        Assert.Equal({"ABBA", "Queen"}, GridColumn(main, 0))

        ' The data are picked so each sort is visible. cmdSortTAD puts Another One (Queen) first.
        ' cmdSortD puts AA1 (ABBA) first and stores DiscID in GridSortFilter. cmdSortATD brings
        ' ABBA back to the top.
        OnUI(Sub() main.cmdSortTAD.PerformClick())
        Assert.Equal({"Another One", "Waterloo"}, GridColumn(main, 1))
        OnUI(Sub() main.cmdSortD.PerformClick())
        Assert.Equal({"AA1", "ZZ9"}, GridColumn(main, 2))
        Assert.Equal("DiscID", My.Settings.GridSortFilter)
        OnUI(Sub() main.cmdSortATD.PerformClick())
        Assert.Equal({"ABBA", "Queen"}, GridColumn(main, 0))
    End Sub

    <Fact>
    Public Sub AddSongRefusesAnEmptyField()
        Dim main As frmMAIN = StartMain()
        ' Three triples go in: one with an empty title, one whose disc ID is a single space, and a
        ' complete one. The first two each give a message and are refused, leaving a total of 1,
        ' so a field of only spaces counts as empty.
        AddSongs(main, "ABBA", "", "SC1", "ABBA", "Waterloo", " ", "ABBA", "Waterloo", "SC1")
        Assert.Equal(2, Messages.Count)
        Assert.Equal("1", main.lblTotal.Text)
    End Sub

    <Fact>
    Public Sub RemovalFilterRemovesMatchesAndCancelRemovesNothing()
        Dim main As frmMAIN = StartMain()
        ' The filter text "abba" matches both ABBA and Abbacadabra, so it works by
        ' case-insensitive containment: 2 songs are removed and Queen is kept.
        AddSongs(main, "ABBA", "Waterloo", "SC1", "Abbacadabra", "Song", "SC2", "Queen", "Innuendo", "SC3")

        ' Expect is set up before the click that shows the filter dialog. Cancelling it must leave
        ' all 3 songs.
        Expect(Of frmFilterSongs)(Sub(f)
                                      f.cboField.SelectedItem = "Artist" : f.txtSearchText.Text = "abba"
                                      f.cmdCancel.PerformClick()
                                  End Sub)
        OnUI(Sub() main.cmRemoveFilter.PerformClick())
        Assert.Equal("3", main.lblTotal.Text)

        Expect(Of frmFilterSongs)(Sub(f)
                                      f.cboField.SelectedItem = "Artist" : f.txtSearchText.Text = "abba"
                                      f.cmdOK.PerformClick()
                                  End Sub)
        OnUI(Sub() main.cmRemoveFilter.PerformClick())
        Assert.Equal({"Queen"}, GridColumn(main, 0))
        Assert.Equal({"2 songs removed from list"}, Messages)
    End Sub

    <Fact>
    Public Sub DeleteSelectedRemovesTheRowsFromListAndTotal()
        Dim main As frmMAIN = StartMain()
        AddSongs(main, "ABBA", "Waterloo", "SC1", "Queen", "Innuendo", "SC2", "Sting", "Fields", "SC3")
        ' Rows 0 and 2 are selected and deleted in one UI pass. The DoEvents pass after it
        ' processes anything the deletion posted to the message queue before the checks read the
        ' grid and dtFiles.
        OnUI(Sub()
                 main.ugTitles.Rows(0).Selected = True
                 main.ugTitles.Rows(2).Selected = True
                 main.cmDeleteSongs.PerformClick()
             End Sub)
        OnUI(Sub() Application.DoEvents())
        Assert.Equal("1", main.lblTotal.Text)
        Assert.Equal({"Queen"}, GridColumn(main, 0))
        ' The deletion must reach dtFiles too, not only the grid, and the delete command must be
        ' disabled once nothing is selected.
        Assert.Equal(1, dtFiles.Rows.Count)
        Assert.Equal(0, main.ugTitles.Selected.Rows.Count)
        Assert.False(main.cmDeleteSongs.Enabled)
    End Sub

    <Fact>
    Public Sub VersionsViewShowsOneRowPerSongWithItsVersions()
        Dim main As frmMAIN = StartMain()
        ' The first two songs differ only in case, and the third repeats the first, so
        ' ABBA/Waterloo merges into one row. Its versions read "PH SC": the letter parts of
        ' SC1001, PH2002 and SC1003, sorted and without repeats. Queen reads "CB". Four songs give
        ' 2 rows, and a second click brings back 4.
        AddSongs(main, "ABBA", "Waterloo", "SC1001", "abba", "waterloo", "PH2002", "ABBA", "Waterloo", "SC1003", "Queen", "Innuendo", "CB3")

        OnUI(Sub() main.cmdShowVersions.PerformClick())
        Assert.Equal({"PH SC", "CB"}, GridColumn(main, 3))
        Assert.Equal("2", main.lblTotal.Text)

        OnUI(Sub() main.cmdShowVersions.PerformClick())
        Assert.Equal("4", main.lblTotal.Text)
    End Sub

    <Fact>
    Public Sub VersionsFollowSongsAddedAndRemovedAfterwards()
        Dim main As frmMAIN = StartMain()
        AddSongs(main, "ABBA", "Waterloo", "SC1001", "ABBA", "Waterloo", "PH2002")
        ' Versions are shown and hidden once before the list changes, so the next view must be
        ' rebuilt from the changed list.
        OnUI(Sub()
                 main.cmdShowVersions.PerformClick()
                 main.cmdShowVersions.PerformClick()
             End Sub)

        ' A song is added and SC1001 is removed by disc ID. Waterloo is left with PH alone, and
        ' the new song shows CB.
        AddSongs(main, "Queen", "Innuendo", "CB3")
        Expect(Of frmFilterSongs)(Sub(f)
                                      f.cboField.SelectedItem = "DiscID" : f.txtSearchText.Text = "SC1001"
                                      f.cmdOK.PerformClick()
                                  End Sub)
        OnUI(Sub() main.cmRemoveFilter.PerformClick())
        OnUI(Sub() main.cmdShowVersions.PerformClick())
        Assert.Equal({"PH", "CB"}, GridColumn(main, 3))
    End Sub

    <Fact>
    Public Sub HelpOpensThePageBesideTheProgram()
        Dim main As frmMAIN = StartMain()
        ' OpenedBy returns what the click asked to open. The page's text is read from AppFolder to
        ' confirm it carries the expected heading.
        Dim page As String = OpenedBy(Sub() main.cmdHelp.PerformClick())
        Assert.Equal(Path.Combine(Application.StartupPath, "help", "index.htm"), page)
        Assert.Contains("Generate Song List", File.ReadAllText(Path.Combine(AppFolder, "help", "index.htm")))
    End Sub

    <Fact>
    Public Sub AboutShowsVersionAndLicensee()
        Dim main As frmMAIN = StartMain()
        Dim version As String = Nothing, licensee As String = Nothing
        ' The labels are copied out before the dialog is closed, since the assertions run only
        ' after the click returns.
        Expect(Of frmAbout)(Sub(f)
                                version = f.lblVersion.Text : licensee = f.lblLicensedTo.Text
                                f.cmdOK.PerformClick()
                            End Sub)
        OnUI(Sub() main.cmdAbout.PerformClick())
        Assert.Equal("Version " & GetType(frmMAIN).Assembly.GetName().Version.ToString(), version)
        Assert.Equal("Licensed to: Trial Mode", licensee)
    End Sub

    <Fact>
    Public Sub ClosingTheWindowSavesTheSettings()
        Dim main As frmMAIN = StartMain()
        ' Reload drops the in-memory settings and re-reads the stored ones, so the sort fields
        ' asserted below must have been written by Close.
        OnUI(Sub()
                 main.cmdSortTAD.PerformClick()
                 main.Close()
                 My.Settings.Reload()
             End Sub)
        Assert.Equal("Title, Artist, DiscID", My.Settings.GridSortFilter)
        Assert.False(My.Settings.WindowMaximized)
    End Sub

    <Fact>
    Public Sub ExitSavesTheSettingsAndEndsTheProgram()
        Dim home As String = NewFolder()
        ' HOME and XDG_DATA_HOME point at an empty folder, so the program writes its user.config
        ' there, where the test can find it.
        Dim start As New ProcessStartInfo("mono", "SongListGenerator.exe") With {.WorkingDirectory = AppFolder, .UseShellExecute = False}
        start.EnvironmentVariables("HOME") = home
        start.EnvironmentVariables("XDG_DATA_HOME") = home
        Dim program As Process = Process.Start(start)
        Dim window As String = ""
        ' Polls every half second, up to 60 times (about 30 seconds): first for the window by
        ' title, then for user.config.
        For i As Integer = 1 To 60
            ' Takes the first window ID of xdotool's output. An empty search gives an empty
            ' string, and the loop tries again.
            If window = "" Then window = XDoTool("search --name ""Song List Generator""").Split(CChar(vbLf))(0)
            If window <> "" AndAlso Directory.GetFiles(home, "user.config", SearchOption.AllDirectories).Any() Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Dim settingsFile As String = Directory.GetFiles(home, "user.config", SearchOption.AllDirectories).Single()
        ' The start-up write time is the baseline. The 1.5-second pause lets a later save show a
        ' later timestamp.
        Dim startedAt As Date = File.GetLastWriteTime(settingsFile)
        Threading.Thread.Sleep(1500)

        ' Clicks at 30,12 inside the window, then presses Up and Return. The program must then end
        ' within 20 seconds with code 0, after rewriting user.config.
        XDoTool("mousemove --window " & window & " 30 12 click 1")
        Threading.Thread.Sleep(500)
        XDoTool("key Up Return")

        Assert.True(program.WaitForExit(20000))
        Assert.Equal(0, program.ExitCode)
        Assert.True(File.GetLastWriteTime(settingsFile) > startedAt)
    End Sub

    ''' <summary>
    ''' Reads all standard output before waiting for exit, so a full output pipe cannot stall the
    ''' tool, and returns the output trimmed.
    ''' </summary>
    Private Function XDoTool(ByVal arguments As String) As String
        Dim run As New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using tool As Process = Process.Start(run)
            Dim output As String = tool.StandardOutput.ReadToEnd()
            tool.WaitForExit()
            Return output.Trim()
        End Using
    End Function
End Class
