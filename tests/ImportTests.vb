''' <summary>J2: Songs ▸ Import, through the import dialog, on folders of music files.</summary>
Public Class ImportTests

    <Fact>
    Public Sub ImportFromTheSongsMenuFillsTheGridAndMovesTheFailedFiles()
        Dim main As frmMAIN = Start()
        ' "Bohemian_Rhapsody" checks underscore conversion, and the two "Queen - No Disc.mp3"
        ' files (one in sub) have no disc id. Only those two are moved ("2 songs moved"), and
        ' cover.jpg becomes neither a row nor a moved file.
        Dim folder As String = Files(NewFolder(), "SC1001 - ABBA - Waterloo.mp3", "sub/ph2002 - abba - waterloo.zip",
                                     "SC1003 - Queen - Bohemian_Rhapsody.mp3", "Queen - No Disc.mp3", "sub/Queen - No Disc.mp3", "cover.jpg")
        Dim moveTo As String = NewFolder()
        Dim clearLocked As Boolean, badList As String = Nothing
        ' This answer goes to the folder browser that cmdBrowse opens inside the import dialog.
        ' Poll matches a Form-typed handler only to common dialogs, so the import dialog itself
        ' still reaches the frmImportTitles handler.
        ChooseFile(folder)
        Expect(Of frmImportTitles)(Sub(f)
                                       clearLocked = Not f.cbClearCurrentList.Enabled
                                       f.cmdBrowse.PerformClick()
                                       f.cmdOK.PerformClick()
                                   End Sub)
        ' Message answers are used in the order message boxes appear. Yes answers the failed-files
        ' question, so frmBadFiles opens.
        Answer(DialogResult.Yes)
        Answer(DialogResult.No)  ' keep both files of one name
        ' This second folder answer goes to the folder dialog that cmdMove opens for the move
        ' target.
        ChooseFile(moveTo)
        Expect(Of frmBadFiles)(Sub(f)
                                   badList = f.txtBadFiles.Text
                                   f.cmdMove.PerformClick()
                               End Sub)
        OnUI(Sub() main.cmdImport.PerformClick())

        ' On the first import the list is empty, and the clear-current-list box is disabled.
        Assert.True(clearLocked)
        Assert.Equal({"ABBA|Waterloo|SC1001|PH SC", "Abba|Waterloo|PH2002|", "Queen|Bohemian Rhapsody|SC1003|SC"}, Grid(main))
        Assert.Equal("3", main.lblTotal.Text)
        Assert.Contains("Queen - No Disc.mp3", badList)
        Assert.Equal("2 songs moved", Messages.Last())
        Assert.True(File.Exists(Path.Combine(moveTo, "Queen - No Disc.mp3")))
        ' Exactly one file of that name is left anywhere under the source folder.
        Assert.Single(Directory.GetFiles(folder, "Queen - No Disc.mp3", SearchOption.AllDirectories))

        Dim shownPath As String = Nothing
        Expect(Of frmImportTitles)(Sub(f)
                                       shownPath = f.lblPath.Text
                                       f.cmdCancel.PerformClick()
                                   End Sub)
        OnUI(Sub() main.cmdImport.PerformClick())
        ' Reopening the dialog shows the last imported folder, and cancelling leaves the three
        ' rows unchanged.
        Assert.Equal(folder, shownPath)
        Assert.Equal("3", main.lblTotal.Text)
    End Sub

    <Theory>
    <InlineData(0, "The Beatles - Let It Be", "SC1 - The Beatles - Let It Be", "")>
    <InlineData(1, "Let It Be - The Beatles", "Let It - Be - The Beatles", "")>
    <InlineData(3, "SC1001 - The Beatles - Let It Be", "The Beatles - Let It Be", "SC1001")>
    <InlineData(4, "Let It Be - The Beatles SC1001", "Let - It Be - The Beatles SC1001", "SC1001")>
    <InlineData(5, "SC1001 - Let It Be - The Beatles", "SC1001 Let It Be - The Beatles", "SC1001")>
    <InlineData(6, "The Beatles - Let It Be - SC1001", "The Beatles - Let - It Be - SC1001", "SC1001")>
    <InlineData(8, "SC1001 The Beatles - Let It Be", "SC1001 - The Beatles - Let It Be", "SC1001")>
    Public Sub EachNameFormatReadsArtistTitleAndDiscAndRefusesOtherNames(format As Integer, good As String, bad As String, disc As String)
        Dim main As frmMAIN = Start()
        ' No declines seeing the failed file, so frmBadFiles does not open.
        Answer(DialogResult.No)
        Import(main, Files(NewFolder(), good & ".mp3", bad & ".mp3"), Sub(f) f.ddlType.SelectedIndex = format)

        ' Only the first three cells are compared. Only the good name gives a row, with disc empty
        ' for the formats without one.
        Assert.Equal({"The Beatles|Let It Be|" & disc}, Grid(main, 3))
        Assert.StartsWith("Import Process Complete" & vbLf & vbLf & "1 files failed", Messages.Single())
    End Sub

    <Fact>
    Public Sub Id3AndKmaFormatsReadTheFilesHeadersAndId3FailuresCanBeMoved()
        Dim main As frmMAIN = Start()
        Dim folder As String = Files(NewFolder(), "untagged.mp3", "song.wma")
        ' WriteMp3 writes a real ID3 tag. The two files from Files are empty, so they have no
        ' header for the format to read.
        WriteMp3(Path.Combine(folder, "tagged.mp3"), "TIT2", "Let It Be", "TPE1", "The Beatles", "TALB", "Past Masters")
        WriteMp3(Path.Combine(folder, "no artist.mp3"), "TIT2", "Help")
        Dim moveTo As String = NewFolder()
        Answer(DialogResult.Yes)
        ChooseFile(moveTo)
        Expect(Of frmBadFiles)(Sub(f) f.cmdMove.PerformClick())
        Import(main, folder, Sub(f) f.ddlType.SelectedIndex = 2)

        ' This format takes the album (TALB) as the third cell, where the file-name formats put
        ' the disc id.
        Assert.Equal({"The Beatles|Let It Be|Past Masters"}, Grid(main, 3))
        ' Three files fail: the empty mp3, the wma, and the tag with a title but no artist. All
        ' three are moved after Yes.
        Assert.Equal({"Import Process Complete" & vbLf & vbLf & "3 files failed and were not processed.  Would you like to see them?", "3 songs moved"}, Messages)
        Assert.Equal({"no artist.mp3", "song.wma", "untagged.mp3"}, Directory.GetFiles(moveTo).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n))

        Messages.Clear()
        folder = Files(NewFolder(), "SC1001 - Other - Name.mp3")
        ' The .kma header is 156 bytes, with 70 "x" at offset 28 and the title at offset 92.
        Dim header(155) As Byte
        Text.Encoding.ASCII.GetBytes(New String("x"c, 70)).CopyTo(header, 28)
        Text.Encoding.ASCII.GetBytes("Let It Be").CopyTo(header, 92)
        File.WriteAllBytes(Path.Combine(folder, "sc1001.kma"), header)
        Import(main, folder, Sub(f) f.ddlType.SelectedIndex = 7)

        ' Only 64 of the 70 characters become the artist, with the first one capitalised. The disc
        ' comes from the file name, upper-cased. The mp3 beside it gives no row.
        Assert.Equal({"X" & New String("x"c, 63) & "|Let It Be|SC1001"}, Grid(main, 3))
        ' No message box appears, so the skipped mp3 is not reported as a failure.
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub FiltersAndCorrectionsChooseAndShapeTheRows()
        Dim main As frmMAIN = Start()
        Dim folder As String = Files(NewFolder(), "SC1 - abba - Waterloo.mp3", "SC2 - Queen - abba song.mp3", "SC3_-_Abba_-_SOS_wvocal.mp3",
                                     "sc4_-_mcgraw,_tim_-_don't_take_(live).mp3", "sub/SC5 - Abba - Fernando.mp3")
        ' Sub-folders are off, so SC5 is not read. Queen has no "a" in its artist and is left out.
        ' The exclude word matches "wvocal" in spite of case. The McGraw row shows the
        ' capitalisation and underscore corrections.
        Import(main, folder, Sub(f)
                                 f.cbSubFolders.Checked = False
                                 f.rbFilter.Checked = True
                                 f.cboField.SelectedItem = "Artist"
                                 f.txtFilterText.Text = "a"
                                 f.cbExcludeFilter.Checked = True
                                 f.txtExcludeFilterText.Text = "WVOCAL"
                             End Sub)
        Assert.Equal({"Abba|Waterloo|SC1", "McGraw, Tim|Don't Take (Live)|SC4"}, Grid(main, 3))

        Answer(DialogResult.No)
        ' With underscores kept, the two underscore names fail to parse; these are the 2 failures.
        ' The only disc containing "4" is in one of them, so no row passes the filter.
        Import(main, folder, Sub(f)
                                 f.cbSubFolders.Checked = True
                                 f.rbFilter.Checked = True
                                 f.cboField.SelectedItem = "Disc"
                                 f.txtFilterText.Text = "4"
                                 f.cbExcludeFilter.Checked = False
                                 f.cbAutoConvertUnderscores.Checked = False
                             End Sub)
        Assert.Empty(Grid(main))
        Assert.StartsWith("Import Process Complete" & vbLf & vbLf & "2 files failed", Messages.Single())

        ' Underscores are converted again but capitalisation is off, so "SOS wvocal" and "abba
        ' song" keep their case. Only these two titles contain "s".
        Import(main, folder, Sub(f)
                                 f.rbFilter.Checked = True
                                 f.cboField.SelectedItem = "Title"
                                 f.txtFilterText.Text = "s"
                                 f.cbAutoConvertUnderscores.Checked = True
                                 f.cbAutoCapitalize.Checked = False
                             End Sub)
        Assert.Equal({"Abba|SOS wvocal|SC3", "Queen|abba song|SC2"}, Grid(main, 3))

        ' A date filter set to tomorrow passes no file. Set to yesterday, it passes all five,
        ' including the sub-folder one.
        Import(main, folder, Sub(f)
                                 f.rbDateFilter.Checked = True
                                 f.dtpDate.Value = Date.Today.AddDays(1)
                             End Sub)
        Assert.Empty(Grid(main))
        Import(main, folder, Sub(f) f.dtpDate.Value = Date.Today.AddDays(-1))
        Assert.Equal(5, Grid(main).Length)

        ' A sub-folder that can't be read is passed over.
        Files(folder, "locked/SC6 - Abba - Chiquitita.mp3")
        ' chmod 000 locks the folder, but root can still read it. The handler below therefore
        ' switches file access to nobody after clicking OK.
        Process.Start("chmod", "000 " & Path.Combine(folder, "locked")).WaitForExit()
        Expect(Of frmImportTitles)(Sub(f)
                                       f.cmdOK.PerformClick()
                                       FileAccessAsNobody()
                                   End Sub)
        OnUI(Sub() main.cmdImport.PerformClick())
        Assert.Equal(5, Grid(main).Length)
        ' The toolstrip is enabled again after an import that met an unreadable folder.
        Assert.True(main.ToolStrip1.Enabled)
    End Sub

    <Fact>
    Public Sub TrialStopsAnImportAtOneThousandRows()
        Dim main As frmMAIN = Start()
        Dim folder As String = NewFolder()
        ' 1005 files with valid names give 1005 candidate rows, five more than the trial limit.
        Files(folder, Enumerable.Range(1, 1005).Select(Function(i) "SC" & i & " - Artist - Song " & i & ".mp3").ToArray())
        Import(main, folder)

        Assert.Equal("1000", main.lblTotal.Text)
        Assert.Equal({"Trial mode limit of 1000 songs reached." & vbNewLine & vbNewLine & "Please activate the program" & vbNewLine & "to unlock this limit."}, Messages)
    End Sub

    <Fact>
    Public Sub DialogOpensOnTheSavedChoicesAndRefusesBadOnes()
        Dim main As frmMAIN = Start()
        Dim folder As String = NewFolder()
        ' These saved settings are set before the dialog opens, and the shown string checks that
        ' the dialog restores them.
        My.Settings.ImportTitleFormat = 8
        My.Settings.ImportAll = False
        My.Settings.ImportFilter = True
        My.Settings.ImportFilterSearchField = "Disc"
        My.Settings.ImportExcludeFilter = True
        Dim shown As String = Nothing
        Expect(Of frmImportTitles)(Sub(f)
                                       shown = String.Join("|", f.ddlType.SelectedIndex, f.rbFilter.Checked, f.cboField.SelectedItem, f.txtFilterText.Enabled, f.txtExcludeFilterText.Enabled)
                                       ' An exclude text of only spaces counts as no exclude word.
                                       f.txtExcludeFilterText.Text = "  "
                                       ' Each choice is clicked OK in turn and refused with its
                                       ' own message, in the order listed at 646. For "gone",
                                       ' exclude text is filled in first, so the check moves past
                                       ' the exclude word to the path.
                                       For Each choice As String In {"", "/", folder, Path.Combine(folder, "gone")}
                                           f.lblPath.Text = choice
                                           If choice.EndsWith("gone") Then f.txtExcludeFilterText.Text = "x"
                                           f.cmdOK.PerformClick()
                                       Next
                                       f.cmdCancel.PerformClick()
                                   End Sub)
        OnUI(Sub() main.cmdImport.PerformClick())

        Assert.Equal("8|True|Disc|True|True", shown)
        Assert.Equal({"You must first select a folder.", "You must select a folder and not the root of a drive.",
                      "Exclude filter checked but no search word entered", "Chosen import path does not exist.  Select again."}, Messages)
        ' No path was accepted, so ImportPath keeps its default.
        Assert.Equal("", My.Settings.ImportPath)
    End Sub

    ''' <summary>
    ''' StartMain, with the default settings saved first: the start's settings upgrade reloads the
    ''' saved ones, which would otherwise be an earlier test's import choices.
    ''' </summary>
    Private Shared Function Start() As frmMAIN
        Reset()
        My.Settings.Save()
        Return StartMain()
    End Function

    ''' <summary>Runs Songs ▸ Import on the folder, with the dialog's choices set by choose.</summary>
    Private Shared Sub Import(main As frmMAIN, folder As String, Optional choose As Action(Of frmImportTitles) = Nothing)
        Expect(Of frmImportTitles)(Sub(f)
                                       ' The path is set straight into the label, so the folder
                                       ' browser is never opened.
                                       f.lblPath.Text = folder
                                       If choose IsNot Nothing Then choose(f)
                                       f.cmdOK.PerformClick()
                                   End Sub)
        OnUI(Sub() main.cmdImport.PerformClick())
    End Sub

    ''' <summary>The grid's rows, sorted, as "Artist|Title|DiscID|Versions" (or the first cells).</summary>
    Private Shared Function Grid(main As frmMAIN, Optional cells As Integer = 4) As String()
        Dim rows As String() = Nothing
        ' The rows are read on the UI thread, then sorted ordinally so the order does not depend
        ' on the grid. Ordinal order puts "ABBA" before "Abba".
        OnUI(Sub() rows = main.ugTitles.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", Enumerable.Range(0, cells).Select(Function(c) r.Cells(c).Value))).OrderBy(Function(r) r, StringComparer.Ordinal).ToArray())
        Return rows
    End Function

    ''' <summary>Empty files of the given names (a "/" makes a sub-folder) in the folder.</summary>
    Private Shared Function Files(folder As String, ParamArray names() As String) As String
        For Each name As String In names
            Dim full As String = Path.Combine(folder, name)
            ' For a name without "/", this is the folder itself, which already exists.
            Directory.CreateDirectory(Path.GetDirectoryName(full))
            File.WriteAllBytes(full, New Byte() {})
        Next
        Return folder
    End Function

    ''' <summary>An MP3 file holding only an ID3v2.3 tag of Latin-1 text frames (id, text, id, text...).</summary>
    Private Shared Sub WriteMp3(name As String, ParamArray frames() As String)
        Dim body As New List(Of Byte)
        For i As Integer = 0 To frames.Length - 1 Step 2
            Dim data As Byte() = Text.Encoding.ASCII.GetBytes(frames(i + 1))
            body.AddRange(Text.Encoding.ASCII.GetBytes(frames(i)))
            ' Each frame is a 4-byte id, a 4-byte big-endian size, 2 flag bytes and a 0 encoding
            ' byte (Latin-1), then the text. The size counts the encoding byte plus the text. For
            ' example, "Let It Be" gives 1+9 = 10.
            body.AddRange(BitConverter.GetBytes(data.Length + 1).Reverse())
            body.AddRange(New Byte() {0, 0, 0})
            body.AddRange(data)
        Next
        ' The header is "ID3", version 3.0, no flags, and a four-byte size with only the last byte
        ' set. For example, the tagged file's three frames take 20+22+23 = 65 bytes.
        File.WriteAllBytes(name, New Byte() {73, 68, 51, 3, 0, 0, 0, 0, 0, CByte(body.Count)}.Concat(body).ToArray())
    End Sub
End Class
