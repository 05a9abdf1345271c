' Runs the program's Generate Song List command from the main window, sets up its book dialog, and
' checks the song book it produces. Each check reads the ActiveReports pages back as rows of text.
' Generate queues a handler for the book dialog before it clicks the main window's button, so the
' harness's idle poll hands the dialog to that handler as soon as it shows. The report viewer that
' opens is then returned. Lines rebuilds the table rows from the positioned text items on a page,
' so assertions can compare whole rows for layout, headers, presets and the trial limit. Exports
' are checked by rendering and reading the written files with pdftoppm, pdftotext, a RichTextBox
' and plain text search.
Imports System.Diagnostics
Imports DataDynamics.ActiveReports.Document

''' <summary>J12, J13: the song book from Generate Song List, its dialog, its pages and its exports.</summary>
Public Class BookTests

    ''' <summary>Runs Generate Song List with the book dialog set up by setUp, and returns the viewer it opens.</summary>
    Private Shared Function Generate(ByVal main As frmMAIN, Optional ByVal setUp As Action(Of frmGenerateBook) = Nothing) As frmReportViewer
        ' The handler has to be queued before the click below. Poll only gives a newly visible
        ' form to a handler already in the list. The dialog's own Generate click runs inside the
        ' handler, after setUp has changed its fields.
        Expect(Of frmGenerateBook)(Sub(f)
                                       If setUp IsNot Nothing Then setUp(f)
                                       f.cmdGenerate.PerformClick()
                                   End Sub)
        ' OnUI returns only once this click handler has finished on the UI thread. That includes
        ' the modal dialog and the report build, all within OnUI's 30-second wait.
        OnUI(Sub() main.cmdGenerate.PerformClick())
        Dim viewer As frmReportViewer = Nothing
        ' Last takes the most recently opened viewer, because an earlier viewer from the same test
        ' can still be in OpenForms.
        OnUI(Sub() viewer = Application.OpenForms.OfType(Of frmReportViewer)().Last())
        Return viewer
    End Function

    ''' <summary>The text lines placed in a page column (-1: page header and footer), pieces of a line joined by "|".</summary>
    Private Shared Function Lines(ByVal page As Page, ByVal column As Integer) As String()
        ' Items are grouped by Top rounded to 3 decimals, so tiny float differences do not split
        ' one row. Groups run top to bottom, and pieces within a row run left to right. For
        ' example, a header with "Karaoke" at the left, the title centred and "Night" at the right
        ' gives "Karaoke|Songs by Artist|Night".
        Return page.Items.Where(Function(i) i.Kind = PageItemKind.Text AndAlso i.Column = column).GroupBy(Function(i) Math.Round(i.Top, 3)) _
            .OrderBy(Function(g) g.Key).Select(Function(g) String.Join("|", g.OrderBy(Function(i) i.Left).Select(Function(i) i.Text))).ToArray()
    End Function

    ''' <summary>Runs a command-line tool, which must succeed, and returns what it printed.</summary>
    Private Shared Function Tool(ByVal name As String, ByVal args As String) As String
        ' Output and error are joined into one string, so a nonzero exit code shows everything the
        ' tool printed in the assertion message.
        Using p As Process = Process.Start(New ProcessStartInfo(name, args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            Dim output As String = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
            p.WaitForExit()
            Assert.True(p.ExitCode = 0, output)
            Return output
        End Using
    End Function

    <Fact>
    Public Sub GenerateSongListShowsTheBookInTheViewer()
        Dim main As frmMAIN = StartMain()
        AddSongs(main, "Queen", "Bohemian Rhapsody", "SC3003", "ABBA", "Waterloo", "SC1001")
        ' With no setUp, the dialog generates with whatever settings it opens on.
        Dim viewer As frmReportViewer = Generate(main)

        Assert.True(viewer.Visible)
        Dim page As Page = viewer.Viewer1.Document.Pages.Single()
        Assert.Equal("Songs by Artist", Lines(page, -1)(0))
        ' Column 0 holds the "Title" heading, then each artist's header followed by its titles.
        ' ABBA comes first although it was added second, so the book is sorted by artist.
        Assert.Equal({"Title", "ABBA", "Waterloo", "Queen", "Bohemian Rhapsody"}, Lines(page, 0))
    End Sub

    <Fact>
    Public Sub ExportsWriteThePagesAsPdfRtfAndHtml()
        Dim main As frmMAIN = StartMain()
        AddSongs(main, "ABBA", "Waterloo", "SC1001")
        Dim viewer As frmReportViewer = Generate(main)
        Dim folder As String = NewFolder()
        ' Each ChooseFile queues one answer, and the next save dialog takes it. Queuing one right
        ' before each export click pairs each path with its export.
        ChooseFile(Path.Combine(folder, "book.pdf"))
        OnUI(Sub() viewer.cmdExportPDF.PerformClick())
        ChooseFile(Path.Combine(folder, "book.rtf"))
        OnUI(Sub() viewer.cmdExportRTF.PerformClick())
        ChooseFile(Path.Combine(folder, "book.html"))
        OnUI(Sub() viewer.cmdExportHTML.PerformClick())
        ' An empty Messages list means none of the three exports opened a message box.
        Assert.Empty(Messages)

        ' pdftoppm at 30 dpi writes one page*.png per PDF page, so a single image means the PDF
        ' has exactly one page.
        Tool("pdftoppm", "-png -r 30 """ & Path.Combine(folder, "book.pdf") & """ """ & Path.Combine(folder, "page") & """")
        Assert.Single(Directory.GetFiles(folder, "page*.png"))
        Assert.Contains("Waterloo", Tool("pdftotext", """" & Path.Combine(folder, "book.pdf") & """ -"))
        Dim rtfText As String = Nothing
        OnUI(Sub()
                 ' The RichTextBox turns the RTF into plain text. It is a control, so it is
                 ' created on the UI thread.
                 Using box As New RichTextBox With {.Rtf = File.ReadAllText(Path.Combine(folder, "book.rtf"))}
                     rtfText = box.Text
                 End Using
             End Sub)
        Assert.Contains("Songs by Artist", rtfText)
        Assert.Contains("Waterloo", rtfText)
        Dim html As String = File.ReadAllText(Path.Combine(folder, "book.html"))
        Assert.Contains("<title>Song List by Artist</title>", html)
        Assert.Contains(">Waterloo</div>", html)
    End Sub

    <Fact>
    Public Sub BookDialogSavesItsValuesReopensOnThemAndRefusesANonNumberPageSize()
        Dim main As frmMAIN = StartMain()
        AddSongs(main, "ABBA", "Waterloo", "SC1001")
        Dim presetColumns As String = Nothing
        Dim viewer As frmReportViewer = Generate(main, Sub(f)
                                                           ' This is read before the preset is changed, so it
                                                           ' captures the column count the dialog opens with;
                                                           ' 154 expects "4".
                                                           presetColumns = f.ddlPageColumnCount.Text
                                                           f.ddlPresets.SelectedIndex = 3
                                                           f.ddlFontSize.Text = "10"
                                                           f.txtPageSizeWidth.Text = "7" : f.txtPageSizeHeight.Text = "9"
                                                           f.txtUL.Text = "Karaoke" : f.txtUR.Text = "Night"
                                                           f.cbShowDatePrinted.Checked = False : f.cbShowPageNumbers.Checked = False
                                                           f.tcDisplayStyle.SelectedIndex = 1
                                                       End Sub)
        Assert.Equal("4", presetColumns)
        Dim page As Page = viewer.Viewer1.Document.Pages.Single()
        Assert.Equal({7.0F, 9.0F}, {page.Width, page.Height})
        ' The upper-left and upper-right texts flank the title. Date and page numbers are
        ' unchecked here, so the footer rows lack the "Printed" and "Page n of m" pieces seen in
        ' the by-artist test.
        Assert.Equal({"Karaoke|Songs by Artist|Night", "Song List Generator|Registered to:", "Song Book|Trial Mode "}, Lines(page, -1))
        ' The 10 typed into the font size overrides the preset's own size; preset 3 alone gives 12
        ' in EachPresetSetsItsLayout.
        Assert.Equal(10, page.Items.Single(Function(i) i.Text = "Waterloo").Font.SizeInPoints)

        Dim shown As Object() = Nothing
        Dim stillOpen As Boolean
        Expect(Of frmGenerateBook)(Sub(f)
                                       ' The reopened dialog's values are recorded. They must
                                       ' equal what the first run entered, which shows the dialog
                                       ' saved them and reloads them.
                                       shown = {f.ddlPresets.SelectedIndex, f.ddlFontSize.Text, f.txtPageSizeWidth.Text, f.txtUL.Text, f.cbShowDatePrinted.Checked, f.tcDisplayStyle.SelectedIndex}
                                       f.txtPageSizeHeight.Text = "nine"
                                       ' A non-numeric height makes the Generate click throw
                                       ' InvalidCastException instead of closing the dialog. The
                                       ' dialog is then cancelled by hand.
                                       Assert.Throws(Of InvalidCastException)(Sub() f.cmdGenerate.PerformClick())
                                       stillOpen = Not f.IsDisposed
                                       f.cmdCancel.PerformClick()
                                   End Sub)
        OnUI(Sub() main.cmdGenerate.PerformClick())
        Assert.Equal(New Object() {3, "10", "7", "Karaoke", False, 1}, shown)
        Assert.True(stillOpen)
        ' The setting still holds 9 from the first run, so the failed click did not store the bad
        ' height.
        Assert.Equal(9D, My.Settings.PageSizeHeight)
        ' After the cancel there is still only the first run's viewer.
        Assert.Single(Application.OpenForms.OfType(Of frmReportViewer)())
    End Sub

    <Fact>
    Public Sub EachPresetSetsItsLayout()
        Dim main As frmMAIN = StartMain()
        AddSongs(main, "ABBA", "Waterloo", "SC1001-01")
        Dim layouts As New List(Of String)
        For preset As Integer = 0 To 11
            ' n keeps this iteration's preset for the lambda, rather than capturing the loop
            ' variable itself.
            Dim n As Integer = preset
            Dim viewer As frmReportViewer = Generate(main, Sub(f) f.ddlPresets.SelectedIndex = n)
            Dim page As Page = viewer.Viewer1.Document.Pages.Single()
            ' Each entry gives the column count from settings, the font size of the last item in
            ' column 0 (a song row), the header title, and column 0's rows. For example, "4 7
            ' Songs by Artist: Title / ABBA / Waterloo" means preset 1 gives four columns at 7 pt.
            layouts.Add(My.Settings.BookPageColumnCount & " " & page.Items.Last(Function(i) i.Column = 0).Font.SizeInPoints & " " & Lines(page, -1)(0) & ": " & String.Join(" / ", Lines(page, 0)))
            ' Closing each viewer keeps OpenForms from collecting twelve viewers.
            OnUI(Sub() viewer.cmdClose.PerformClick())
        Next
        ' Versions cells show only the disc id's letter prefix "SC", while DiscID presets show the
        ' full "SC1001-01". Preset 10 lists by DiscID alone in 7 columns.
        Assert.Equal({"3 9 Songs by Artist: Title / ABBA / Waterloo",
                      "4 7 Songs by Artist: Title / ABBA / Waterloo",
                      "2 8 Songs by Title: Title|Artist / Waterloo|ABBA",
                      "1 12 Songs by Artist: Title|Versions / ABBA / Waterloo|SC",
                      "2 9 Songs by Artist: Title|Versions / ABBA / Waterloo|SC",
                      "2 8 Songs by Artist: Title|DiscID / ABBA / Waterloo|SC1001-01",
                      "3 6 Songs by Artist: Title|Versions / ABBA / Waterloo|SC",
                      "1 11 Songs by Title: Title|Artist|Versions / Waterloo|ABBA|SC",
                      "2 8 Songs by Title: Title|Artist|Versions / Waterloo|ABBA|SC",
                      "2 7 Songs by Title: Title|Artist|DiscID / Waterloo|ABBA|SC1001-01",
                      "7 7 Songs by DiscID: DiscID / SC1001-01",
                      "3 8 Songs by Title: Title / Waterloo"}, layouts)
    End Sub

    <Fact>
    Public Sub BookByArtistGroupsSortsFlowsThroughPageColumnsAndMarksTrialRows()
        Dim list As New dsFiles.FilesDataTable
        ' The 999 Queen rows are added in reverse (Q-998 down to Q-000), so sorted output proves
        ' the book sorts them.
        For i As Integer = 998 To 0 Step -1
            list.Rows.Add("Queen", "Q-" & i.ToString("000"), "SC" & i)
        Next
        ' "ABBA" and "Abba" differ only in case. The page shows one "Abba" header over both
        ' titles, so grouping ignores case.
        list.Rows.Add("ABBA", "Waterloo", "SC1") : list.Rows.Add("Abba", "Mamma Mia", "SC2")
        Dim file As String = Path.Combine(NewFolder(), "list.slg")
        list.WriteXml(file)
        ' The saved list file is passed as the program's command line, so it is loaded at start.
        Dim main As frmMAIN = StartMain(file)
        Dim pages As List(Of Page) = Generate(main, Sub(f)
                                                        f.ddlPresets.SelectedIndex = 0
                                                        f.txtPageMarginLeft.Text = "1.5"
                                                        f.cbPageFlipEvenPageMargins.Checked = True
                                                    End Sub).Viewer1.Document.Pages

        Assert.Equal({"Title", "Abba", "Mamma Mia", "Waterloo", "Queen", "Q-000"}, Lines(pages(0), 0).Take(6))
        Assert.Equal({"Title", "Queen"}, Lines(pages(0), 1).Take(2))
        ' Preset 0 lays out three page columns, so column 3 stays empty.
        Assert.Empty(Lines(pages(0), 3))
        ' This collects every Q- row and any "---" marker from columns 0–2 of every page, in page
        ' then column order. Left trims each to the 17 characters of "--- Reached Limit".
        Dim rows As List(Of String) = pages.SelectMany(Function(p) {0, 1, 2}.SelectMany(Function(c) Lines(p, c))).Where(Function(t) t.StartsWith("Q-") OrElse t.StartsWith("---")).Select(Function(t) Left(t, 17)).ToList()
        ' Only Q-000 to Q-997 appear before the marker. The 2 Abba rows plus 998 Queen rows make
        ' 1000, the trial limit. The rising order shows the rows flow down each column, then
        ' across columns and pages.
        Assert.Equal(Enumerable.Range(0, 998).Select(Function(i) "Q-" & i.ToString("000")).Concat({"--- Reached Limit"}), rows)
        For n As Integer = 1 To pages.Count
            ' Every page's footer carries "Page n of count" and the current date in short date
            ' form.
            Assert.Equal({"Songs by Artist", "Song List Generator|Page  " & n & "|of|" & pages.Count & "|Registered to:", "Printed  " & Now.ToShortDateString & "|Song Book|Trial Mode "}, Lines(pages(n - 1), -1))
        Next
        ' The leftmost item starts at the 1.5 margin on page 1 but at 0.8 on page 2, which shows
        ' the even page's margins are flipped.
        Assert.Equal({1.5F, 0.8F}, pages.Take(2).Select(Function(p) CSng(Math.Round(p.Items.Min(Function(i) i.Left), 2))))
    End Sub

    <Fact>
    Public Sub UniqueSongsShowTheirVersionsUpToTheLimit()
        Dim main As frmMAIN = StartMain()
        ' Waterloo has three versions (SC, PH, CB), Angie has two, and Mamma Mia has one.
        AddSongs(main, "ABBA", "Waterloo", "SC1001", "ABBA", "Waterloo", "PH2002", "ABBA", "Waterloo", "CB3003", "ABBA", "Mamma Mia", "PH2002",
                 "Rolling Stones", "Angie", "SC0001", "Rolling Stones", "Angie", "SF0002")
        Dim page As Page = Generate(main, Sub(f)
                                              f.ddlPresets.SelectedIndex = 7
                                              f.cbVersionsLimited.Checked = True
                                              f.ddlVersionsLimit.Text = "2"
                                          End Sub).Viewer1.Document.Pages.Single()
        ' With the limit at 2, songs with up to two versions list their prefixes ("SC SF").
        ' Waterloo, with three, shows the count "3" instead.
        Assert.Equal({"Title|Artist|Versions", "Angie|Rolling Stones|SC SF", "Mamma Mia|ABBA|PH", "Waterloo|ABBA|3"}, Lines(page, 0))
    End Sub
End Class
