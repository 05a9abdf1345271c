' Runs the main window of a song list builder: it fills the shared table dtFiles with artist,
' title and disc values taken from file names, ID3 tags or KMA file headers found in a folder
' tree, binds the table to the ugTitles grid through a freshly built sorted and filtered DataView,
' and saves, opens, exports or prints the list as a song book. Long jobs show panelProgress, whose
' VisibleChanged handler locks the rest of the form and clears the shared Cancelled flag that the
' loops poll between Application.DoEvents calls. FindVersions replaces dtFiles with a sorted copy
' and writes disc prefixes into the Versions column on the last row of each run of rows sharing a
' title and artist. That result is cached in VersionsCalculated, so the paths that change the rows
' reset the flag before the versions view or the book is built again.
Option Explicit On

Imports HundredMilesSoftware.UltraID3Lib
Namespace SongListGenerator
Public Class frmMAIN

    ''' <summary>
    ''' Holds the report built by the most recent GenerateBook call; a new instance replaces it on
    ''' each run.
    ''' </summary>
    Friend MyReport As arSongBook
    ''' <summary>
    ''' Filled during ImportTitles with one full path per line for each file that could not be
    ''' parsed; it is reset to empty at the start of every import.
    ''' </summary>
    Friend BFL As String  ' Bad Files List
    ''' <summary>
    ''' TT, TA and TALB are written by GetIDTag, or blanked for non-MP3 files, and read straight
    ''' after by the format 2 import branch, so they only carry values for the file being processed.
    ''' </summary>
    Private TT As String  ' Ultra ID3 Lib Track Title
    Private TA As String  ' Ultra ID3 Lib Track Artist
    Private TALB As String = ""  ' Ultra ID3 Lib Track Album
    ''' <summary>
    ''' Cache flag for FindVersions; when True the Versions column is taken as current and the call
    ''' returns at once.
    ''' </summary>
    Private VersionsCalculated As Boolean = False

    ''' <summary>
    ''' Shows the splash and lets it paint before the slower startup steps, then restores the
    ''' maximized state saved by FormClosing.
    ''' </summary>
    Private Sub FormMAIN_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mySplash As New frmSplash
        mySplash.Show()
        Application.DoEvents()

        LoadSettings()
        Me.Text = My.Application.Info.Title

        cmdExportExcel.Enabled = False

        If My.Settings.WindowMaximized Then
            Me.WindowState = FormWindowState.Maximized
        End If

        KeyCheckV3()

        ' A first command-line argument is treated as a saved list file to open; otherwise the
        ' empty or existing table is bound so the grid columns and button states are set up.
        If My.Application.CommandLineArgs.Count > 0 Then
            Call OpenSLGFile(My.Application.CommandLineArgs(0))
        Else
            Call ShowData()
        End If

    End Sub

    ''' <summary>
    ''' Stores only whether the window was maximized, which Load reads back on the next start.
    ''' </summary>
    Private Sub frmMAIN_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        My.Settings.WindowMaximized = (Me.WindowState = FormWindowState.Maximized)
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Centres the progress panel over the grid; for a grid 800 wide and a panel 300 wide, Left
    ''' becomes 400 - 150 = 250.
    ''' </summary>
    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        panelProgress.Left = ugTitles.Width / 2 - panelProgress.Width / 2
        panelProgress.Top = (ugTitles.Height + ToolStrip1.Height) / 2 - panelProgress.Height / 2
    End Sub

    ''' <summary>
    ''' Every Show or Hide of the progress panel passes through here, so callers get the busy state,
    ''' a cleared Cancelled flag and an enabled cancel button simply by showing the panel.
    ''' </summary>
    Private Sub panelProgress_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panelProgress.VisibleChanged
        If panelProgress.Visible Then
            Cancelled = False
            Me.Cursor = Cursors.WaitCursor
            ToolStrip1.Enabled = False
            ugTitles.Enabled = False
            panelProgress.Cursor = Cursors.Arrow
            cmdCancelProgress.Enabled = True
        Else
            lblMessage.Text = ""
            lbl2.Text = ""
            Me.Cursor = Cursors.Default
            ToolStrip1.Enabled = True
            ugTitles.Enabled = True
            panelProgress.Cursor = Cursors.Default
            ProgressBar1.Style = ProgressBarStyle.Continuous
        End If
    End Sub

    ''' <summary>
    ''' Only raises the Cancelled flag; the running loop sees it on its next check after DoEvents
    ''' and stops there, keeping the work already done.
    ''' </summary>
    Private Sub cmdCancelProgress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelProgress.Click
        lblMessage.Text = "Cancelling..."
        lblMessage.Refresh()
        Cancelled = True
        cmdCancelProgress.Enabled = False
    End Sub

    Private Sub ugTitles_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles ugTitles.AfterSelectChange
        ' Delete is available only while at least one row is selected; ShowData always disables it
        ' again after a rebind.
        cmDeleteSongs.Enabled = ugTitles.Selected.Rows.Count > 0
    End Sub

    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        Call ImportTitles()
    End Sub

    Private Sub menuOpenSLG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuOpenSLG.Click
        Dim mResults As DialogResult
        ' Starts in My Documents and opens the chosen file only when the dialog returns OK.
        ofdSLG.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        mResults = ofdSLG.ShowDialog(Me)
        If mResults <> DialogResult.OK Then Exit Sub

        OpenSLGFile(ofdSLG.FileName)
    End Sub

    Private Sub menuSaveSLG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSaveSLG.Click
        Dim mResults As DialogResult
        ' An empty table is refused before any dialog appears.
        If dtFiles.Rows.Count < 1 Then
            MsgBox("No songs to save", MsgBoxStyle.Critical, "Save Error")
            Exit Sub
        End If

        sfdSLG.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        mResults = sfdSLG.ShowDialog(Me)
        If mResults <> DialogResult.OK Then Exit Sub

        lblMessage.Text = "Saving List..."
        lbl2.Text = "Please wait..."
        ProgressBar1.Value = 0
        ' Marquee style is used because WriteXml gives no progress count; hiding the panel sets
        ' the style back to Continuous.
        ProgressBar1.Style = ProgressBarStyle.Marquee

        panelProgress.Show()
        Application.DoEvents()

        Try
            ' Any existing file is deleted first, then the whole table is written as XML, the same
            ' form that OpenSLGFile reads back with ReadXml.
            If System.IO.File.Exists(sfdSLG.FileName) Then Kill(sfdSLG.FileName)
            System.Windows.Forms.Application.DoEvents()
            dtFiles.WriteXml(sfdSLG.FileName)
        Catch ex As Exception
            MsgBox("An error occurred while saving the list.  The operation could not complete.", MsgBoxStyle.Critical, "Save Error")
        End Try
        panelProgress.Hide()

    End Sub

    Private Sub cmdExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExportExcel.Click
        Dim mResults As DialogResult

        ' The grid's row count is checked against a fixed 65,535-row cap before any file dialog
        ' opens; turning on the versions view lowers the count because it shows only one row per
        ' title and artist.
        If ugTitles.Rows.Count > 65535 Then
            MsgBox("Can't export more than 65,535 rows to Excel®.  If you are working with karaoke tracks, try toggling on the versions column to help reduce the row count.", MsgBoxStyle.Exclamation, "Excel® Limitation Hit")
            Exit Sub
        End If

        mResults = SaveFileDialogExcel.ShowDialog()

        If mResults <> DialogResult.OK Then Exit Sub
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        lblMessage.Text = "Exporting Excel File..."
        lbl2.Text = "Please wait..."
        ProgressBar1.Visible = False
        cmdCancelProgress.Enabled = False
        panelProgress.Show()
        panelProgress.Refresh()
        Application.DoEvents()

        Try
            ExcelExporter.Export(ugTitles, SaveFileDialogExcel.FileName)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("An error occured while exporting to Excel.  The operation could not complete.", MsgBoxStyle.Critical, "Error")
        End Try

        Me.Cursor = Cursors.Default
        ProgressBar1.Visible = True
        cmdCancelProgress.Enabled = True
        panelProgress.Hide()
        Me.Cursor = Cursors.Default
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Writes the first three cells of each grid row, in the grid's current order, to a delimited
    ''' text file.
    ''' </summary>
    Private Sub cmdExportCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExportCSV.Click
        Dim mResults As DialogResult
        mResults = SaveFileDialogCSV.ShowDialog()

        If mResults <> DialogResult.OK Then Exit Sub
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        lblMessage.Text = "Exporting CSV File..."
        lbl2.Text = "Please wait..."
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = ugTitles.Rows.Count
        cmdCancelProgress.Enabled = False
        ' Showing the panel runs its VisibleChanged handler, which clears Cancelled and enables
        ' the cancel button again, so the loop below can still be stopped.
        panelProgress.Show()
        panelProgress.Refresh()
        Application.DoEvents()

        Dim strFile As String = SaveFileDialogCSV.FileName

        Dim mRow As Integer
        ' Three slots, indexes 0 to 2, hold the first three cells of the current row.
        Dim myArray(2) As Object

        Try
            If System.IO.File.Exists(strFile) Then System.IO.File.Delete(strFile)

            FileOpen(1, strFile, OpenMode.Output, OpenAccess.Write)

            For mRow = 0 To ugTitles.Rows.Count - 1
                ProgressBar1.Value = mRow + 1

                myArray(0) = ugTitles.Rows(mRow).Cells(0).Value
                myArray(1) = ugTitles.Rows(mRow).Cells(1).Value
                myArray(2) = ugTitles.Rows(mRow).Cells(2).Value
                ' WriteLine writes the array elements separated by commas, with strings enclosed
                ' in quotes, and ends the line.
                WriteLine(1, myArray)

                System.Windows.Forms.Application.DoEvents()

                If Cancelled Then Exit For
            Next
        Catch ex As System.Exception
            Me.Cursor = Cursors.Default
            MsgBox("An error occured while exporting to CSV.  The operation could not complete.", MsgBoxStyle.Critical, "Error")
        End Try

        ' Closes file number 1 whether the loop finished, was cancelled or failed part way.
        FileClose(1)

        Me.Cursor = Cursors.Default
        cmdCancelProgress.Enabled = True
        panelProgress.Hide()
        Me.Cursor = Cursors.Default
        Me.Refresh()
    End Sub

    Private Sub menuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExit.Click
        ' End stops the process without raising FormClosing, so the settings are saved here first.
        My.Settings.Save()
        End
    End Sub

    Private Sub cmdSortATD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSortATD.Click
        ' The sort expression is stored in settings and applied by ShowData as the DataView's
        ' Sort, so it persists between runs.
        My.Settings.GridSortFilter = "Artist, Title, DiscID"
        Call ShowData()
    End Sub

    Private Sub cmdSortTAD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSortTAD.Click
        My.Settings.GridSortFilter = "Title, Artist, DiscID"
        Call ShowData()
    End Sub

    Private Sub cmdSortD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSortD.Click
        My.Settings.GridSortFilter = "DiscID"
        Call ShowData()
    End Sub

    Private Sub cmAddSong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmAddSong.Click
        Dim mAddSong As New frmAddSong

        mAddSong.ShowDialog(Me)
        ' The dialog may add rows, so the cached versions are marked stale before the grid is
        ' rebound.
        VersionsCalculated = False
        Call ShowData()
    End Sub

    Private Sub cmRemoveFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmRemoveFilter.Click
        Dim mSongFilter As New frmFilterSongs

        mSongFilter.ShowDialog(Me)
        ' RemoveFiles runs only when the shared Cancelled flag is false after the filter dialog
        ' closes.
        If Cancelled Then Exit Sub

        Call RemoveFiles()
    End Sub

    Private Sub cmDeleteSongs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmDeleteSongs.Click
        If ugTitles.Selected.Rows.Count = 0 Then
            MsgBox("No Song(s) Selected", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Rows are deleted through the grid's bound view; AcceptChanges then drops them from
        ' dtFiles for good, so the count below no longer includes them.
        ugTitles.DeleteSelectedRows()
        dtFiles.AcceptChanges()
        VersionsCalculated = False
        ' This total comes from the table itself rather than from a view.
        lblTotal.Text = dtFiles.Count.ToString
    End Sub

    Private Sub cmdShowVersions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowVersions.Click
        ' The button's checked state is flipped by hand here; the new state decides whether
        ' versions are computed before the rebind.
        cmdShowVersions.Checked = Not cmdShowVersions.Checked

        Select Case cmdShowVersions.Checked
            Case Is = False
                Me.Cursor = Cursors.WaitCursor
                Call ShowData()
                Me.Cursor = Cursors.Default
            Case Is = True
                Me.Cursor = Cursors.WaitCursor
                Call FindVersions()
                Call ShowData()
                Me.Cursor = Cursors.Default
        End Select
    End Sub

    Private Sub cmdGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenerate.Click
        Call GenerateBook()
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        OpenWithDesktop(IO.Path.Combine(Application.StartupPath, "help", "index.htm"))
    End Sub

    Private Sub cmdAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbout.Click
        Dim mAbout As New frmAbout

        mAbout.ShowDialog(Me)
    End Sub

    Private Sub cmdActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivate.Click
        Dim mActivate As New frmActivate

        mActivate.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Walks the import folder, and its subfolders when ImportSubFolders is set, turning each file
    ''' with a supported extension into an Artist, Title and DiscID row according to
    ''' ImportTitleFormat. Files that cannot be parsed go to BFL and colBadFiles. The run ends when
    ''' the folder queue is empty, on cancel, or at the trial limit; versions are then recomputed
    ''' unless cancelled, and the grid is rebound.
    ''' </summary>
    Private Sub ImportTitles()
        Dim mResults As DialogResult
        Dim mImportTitles As New frmImportTitles
        Dim mFolder As System.IO.DirectoryInfo

        mResults = mImportTitles.ShowDialog(Me)
        If mResults <> DialogResult.OK Then Exit Sub

        VersionsCalculated = False
        lblMessage.Text = "Reading Folder..."
        lbl2.Text = My.Settings.ImportPath
        ProgressBar1.Value = 0
        panelProgress.Show()
        panelProgress.Refresh()
        Application.DoEvents()

        ' mFolders is a queue of folders still to read: item 1 is processed and removed, while
        ' subfolders found along the way are added at the end.
        Dim mFolders As New Collection
        Dim mProcessing As New Collection

        Dim mPos As Long = 0
        Dim mItemCount As Long = 0
        Dim mTemp As Long = 0
        Dim mBadFileCount As Long = 0
        Dim mNum As Long = 0

        Dim sFile As String = ""
        Dim sFileType As String = ""

        Dim sTitle As String = ""  ' Track Title
        Dim sArtist As String = "" ' Track Artist
        Dim sDisc As String = ""   ' CD / Album Title


        BFL = ""

        Dim sRow(3) As Object

        ' The grid is unbound while rows are loaded so that it does not react to each added row.
        ugTitles.DataSource = Nothing

        colBadFiles.Clear()

        Application.DoEvents()

        ' Without this option new rows are added to the list already loaded.
        If My.Settings.ImportClearCurrentList Then
            dtFiles.Clear()
        End If

        ' BeginLoadData suspends notifications, index upkeep and constraint checks until
        ' EndLoadData below.
        dtFiles.BeginLoadData()

        mFolders.Add(New System.IO.DirectoryInfo(My.Settings.ImportPath))

        Do
            ' Collection indexes start at 1, so this is the oldest queued folder.
            mFolder = CType(mFolders.Item(1), System.IO.DirectoryInfo)
            lblMessage.Text = "Reading Folder..."
            lbl2.Text = mFolder.FullName
            ProgressBar1.Value = 0
            panelProgress.Refresh()
            Application.DoEvents()
            Try
                ProgressBar1.Maximum = mFolder.GetFileSystemInfos.Length
            Catch ex As UnauthorizedAccessException
                ' A folder that can't be read is passed over.
                mFolders.Remove(1)
                Continue Do
            End Try
            lblMessage.Text = "Parsing Song Information..."
            panelProgress.Refresh()
            Application.DoEvents()
            mItemCount = 0

            For Each nItem As System.IO.FileSystemInfo In mFolder.GetFileSystemInfos
                ' Subfolders are queued only when ImportSubFolders is on; with it off, only the
                ' chosen folder is read.
                If TypeOf nItem Is System.IO.DirectoryInfo And My.Settings.ImportSubFolders = True Then mFolders.Add(nItem)
                If TypeOf nItem Is System.IO.FileInfo Then
                    mItemCount += 1
                    ProgressBar1.Value = mItemCount

                    ' Files created before the configured minimum date are skipped, but they still
                    ' advance the progress bar.
                    If My.Settings.ImportDateCheck Then If nItem.CreationTime < My.Settings.ImportDateCheckMinDate Then Continue For

                    sFile = nItem.Name
                    ' Underscores become spaces before parsing, so "Band_-_Song" can match the " -
                    ' " separator.
                    If My.Settings.ImportAutoConvertUnderscores Then sFile = Replace(sFile, "_", " ")
                    ' Takes the extension without its dot and in upper case, so ".mp3" becomes
                    ' "MP3".
                    sFileType = UCase(Mid(nItem.Extension, 2))

                    ' Padding both the list and the type with spaces makes this a whole-word
                    ' match, so "MP" would not match inside "MP3".
                    If InStr(" " & sSupportedExtensions & " ", " " & sFileType & " ") Then  ' if it's not an even remotely playable file, then exit it
                        ' Removes the extension from the name; "Song Name.mp3" becomes "Song
                        ' Name".
                        sFile = Mid(sFile, 1, sFile.Length - nItem.Extension.Length)
                        ' Format 2 reads ID3 tags, format 7 reads KMA headers, and every other
                        ' value parses the file name.
                        Select Case My.Settings.ImportTitleFormat
                            Case Is = 2
                                If sFileType = "MP3" Then
                                    GetIDTag(nItem.FullName)
                                Else
                                    TA = ""
                                    TT = ""
                                    TALB = ""
                                End If

                                ' A missing title or artist makes the file a bad file.
                                If TT = "" Or TA = "" Then
                                    BFL &= nItem.FullName & vbNewLine
                                    mBadFileCount += 1
                                    colBadFiles.Add(nItem.FullName)
                                    Continue For
                                Else
                                    sTitle = TT
                                    sArtist = TA
                                    sDisc = TALB
                                End If
                            ' Only KMA files are read in this format; the file name, upper-cased,
                            ' becomes the disc value.
                            Case Is = 7
                                If sFileType <> "KMA" Then Continue For
                                sDisc = UCase(sFile)
                                With System.IO.File.OpenRead(nItem.FullName)
                                    ' Artist and title are read as runs of up to 64 bytes starting
                                    ' at fixed positions, each stopping at the first zero byte and
                                    ' trimmed afterwards.
                                    .Position = 28
                                    sArtist = ""
                                    mPos = 1
                                    Do
                                        mTemp = .ReadByte
                                        If mTemp = 0 Then Exit Do
                                        sArtist = sArtist & Chr(mTemp)
                                        mPos = mPos + 1
                                    Loop Until mPos > 64
                                    sArtist = Trim(sArtist)
                                    .Position = 92
                                    sTitle = ""
                                    mPos = 1
                                    Do
                                        mTemp = .ReadByte
                                        If mTemp = 0 Then Exit Do
                                        sTitle = sTitle & Chr(mTemp)
                                        mPos = mPos + 1
                                    Loop Until mPos > 64
                                    sTitle = Trim(sTitle)
                                    .Close()
                                End With
                            ' Name-based formats must first pass FormatCheck; the disc value is
                            ' then cut from the name, and what is left is split at the first " -
                            ' ".
                            Case Else
                                If Not FormatCheck(sFile) Then
                                    BFL &= nItem.FullName & vbNewLine
                                    mBadFileCount += 1
                                    colBadFiles.Add(nItem.FullName)
                                    Continue For
                                End If

                                Select Case My.Settings.ImportTitleFormat
                                    ' The disc value is the last space-separated word: "Song -
                                    ' Band SC123" gives disc "SC123" and leaves "Song - Band".
                                    Case Is = 4
                                        For mPos = Len(sFile) - 1 To 2 Step -1
                                            If Mid(sFile, mPos, 1) = " " Then Exit For
                                        Next
                                        sDisc = Trim(Mid(sFile, mPos + 1, Len(sFile) - mPos))
                                        If My.Settings.ImportAutoCapitalize Then sDisc = UCase(sDisc)
                                        sFile = Trim(Mid(sFile, 1, mPos - 1))
                                    ' The disc value comes before the first " - ": "SC01 - Band -
                                    ' Song" gives disc "SC01" and leaves "Band - Song".
                                    Case Is = 3, Is = 5
                                        For mPos = 1 To Len(sFile) - 2
                                            If Mid(sFile, mPos, 3) = " - " Then Exit For
                                        Next
                                        sDisc = Trim(Mid(sFile, 1, mPos))
                                        If My.Settings.ImportAutoCapitalize Then sDisc = UCase(sDisc)
                                        sFile = Trim(Mid(sFile, mPos + 3))
                                    ' The disc value comes after the last " - ": "Band - Song -
                                    ' SC01" gives disc "SC01" and leaves "Band - Song".
                                    Case Is = 6
                                        For mPos = Len(sFile) - 2 To 1 Step -1
                                            If Mid(sFile, mPos, 3) = " - " Then Exit For
                                        Next
                                        sDisc = Trim(Mid(sFile, mPos + 3, Len(sFile) - (mPos + 2)))
                                        If My.Settings.ImportAutoCapitalize Then sDisc = UCase(sDisc)
                                        sFile = Trim(Mid(sFile, 1, mPos - 1))

                                    ' The disc value is the first space-separated word: "SC01 Band
                                    ' - Song" gives disc "SC01" and leaves "Band - Song".
                                    Case Is = 8
                                        For mPos = 2 To Len(sFile) - 1
                                            If Mid(sFile, mPos, 1) = " " Then Exit For
                                        Next
                                        sDisc = Trim(Mid(sFile, 1, mPos - 1))
                                        If My.Settings.ImportAutoCapitalize Then sDisc = UCase(sDisc)
                                        sFile = Trim(Mid(sFile, mPos + 1))
                                End Select

                                ' Finds the first " - " in the remaining text; mPos then marks
                                ' where the two halves split.
                                For mPos = 1 To Len(sFile) - 2
                                    If Mid(sFile, mPos, 3) = " - " Then Exit For
                                Next

                                ' Formats 1, 4 and 5 put the title first and the artist second;
                                ' the others put the artist first, so "Band - Song" gives artist
                                ' "Band" and title "Song".
                                Select Case My.Settings.ImportTitleFormat
                                    Case Is = 1, Is = 4, Is = 5
                                        sTitle = Trim(Mid(sFile, 1, mPos - 1))
                                        sArtist = Trim(Mid(sFile, mPos + 3))
                                    Case Else
                                        sArtist = Trim(Mid(sFile, 1, mPos - 1))
                                        sTitle = Trim(Mid(sFile, mPos + 3))
                                End Select
                        End Select

                        ' When the import is limited, a row is kept only if the chosen field
                        ' contains the search text, compared without regard to case.
                        If My.Settings.ImportAll = False AndAlso My.Settings.ImportFilter Then
                            Select Case My.Settings.ImportFilterSearchField
                                Case Is = "Title"
                                    If InStr(sTitle, My.Settings.ImportFilterSearchText, CompareMethod.Text) = 0 Then Continue For
                                Case Is = "Artist"
                                    If InStr(sArtist, My.Settings.ImportFilterSearchText, CompareMethod.Text) = 0 Then Continue For
                                Case Is = "Disc"
                                    If InStr(sDisc, My.Settings.ImportFilterSearchText, CompareMethod.Text) = 0 Then Continue For
                            End Select
                        End If

                        ' Rows whose artist or title contains the exclude text, compared without
                        ' regard to case, are dropped.
                        If My.Settings.ImportExcludeFilter Then
                            If InStr(sArtist, My.Settings.ImportExcludeFilterText, CompareMethod.Text) <> 0 Or InStr(sTitle, My.Settings.ImportExcludeFilterText, CompareMethod.Text) <> 0 Then Continue For
                        End If

                        If My.Settings.ImportAutoCapitalize Then
                            AutoCapitalize(sArtist)
                            AutoCapitalize(sTitle)
                        End If

                        ' The four values fill the table's columns by position; Versions is left
                        ' empty for FindVersions to set.
                        sRow(0) = sArtist
                        sRow(1) = sTitle
                        sRow(2) = sDisc
                        sRow(3) = Nothing

                        ' With acceptChanges True, each loaded row is committed at once rather
                        ' than left as an added change.
                        dtFiles.LoadDataRow(sRow, True)
                        Application.DoEvents()
                        If Cancelled Then Exit Do

                        mNum += 1

                        ' mNum counts only rows actually loaded; in trial mode the whole import
                        ' stops at 1000, and the rows already loaded are kept.
                        If mNum >= 1000 And Licensed = False Then
                            MsgBox("Trial mode limit of " & 1000.ToString & " songs reached." & vbNewLine & vbNewLine & "Please activate the program" & vbNewLine & "to unlock this limit.", MsgBoxStyle.Information, "Trial Mode Limitation")
                            Exit Do
                        End If
                    End If
                End If
            Next
            ' Removes the folder just processed; the loop ends once no queued folders remain.
            mFolders.Remove(1)
        Loop Until mFolders.Count = 0

        ' Restores the notifications, indexes and constraints suspended by BeginLoadData.
        dtFiles.EndLoadData()

        ' VersionsCalculated was reset at the start, so this rebuilds the Versions column for the
        ' combined rows.
        If Not Cancelled Then Call FindVersions()

        lblMessage.Text = "Loading Data for Grid..."
        lbl2.Text = ""
        panelProgress.Refresh()
        ' Unchecking before ShowData makes the grid show every row rather than only the version
        ' rows.
        cmdShowVersions.Checked = False
        cmRemoveFilter.Visible = True
        cmDeleteSongs.Visible = True
        ShowData()
        panelProgress.Hide()
        If dtFiles.Rows.Count > 1 Then cmRemoveFilter.Enabled = True
        ' The bad-file list is offered only when at least one file failed; moving those files is a
        ' further step that depends on a choice made in that dialog.
        If mBadFileCount > 0 Then
            mResults = MsgBox("Import Process Complete" & vbLf & vbLf & mBadFileCount.ToString & " files failed and were not processed.  Would you like to see them?", MsgBoxStyle.Information Or MsgBoxStyle.YesNo)
            If mResults = DialogResult.Yes Then
                S = BFL
                Dim BadFiles As New frmBadFiles
                BadFiles.ShowDialog(Me)
                If bMoveBadFiles Then MoveBadFiles()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Counts the " - " separators, checking starts from 1 to Len - 3: formats 3, 5 and 6 need
    ''' exactly two, because the disc value also sits between separators, and every other format
    ''' needs exactly one. "Band - Song" passes for format 1, while "SC01 - Band - Song" passes only
    ''' for 3, 5 or 6.
    ''' </summary>
    Private Function FormatCheck(ByVal FileName As String) As Boolean  ' Check to make sure the file is in proper format (Ex: 09 - Artist - Title.mp3)
        If InStr(FileName, " - ") = 0 Then Return False

        Dim mTestDisc As Integer = 0
        Dim X As Integer
        Select Case My.Settings.ImportTitleFormat
            Case Is = 3, Is = 5, Is = 6
                For X = 1 To Len(FileName) - 3
                    If Mid(FileName, X, 3) = " - " Then mTestDisc += 1
                Next

                If mTestDisc = 2 Then
                    Return True
                Else
                    Return False
                End If
            Case Else
                For X = 1 To Len(FileName) - 3
                    If Mid(FileName, X, 3) = " - " Then mTestDisc += 1
                Next

                If mTestDisc = 1 Then
                    Return True
                Else
                    Return False
                End If
        End Select
    End Function

    ''' <summary>
    ''' On any read error all three tag fields are blanked, which makes the format 2 branch treat
    ''' the file as bad.
    ''' </summary>
    Private Sub GetIDTag(ByVal FileName As String)  ' Get ID3 Tag for Mp3s
        Dim ID3Tag As New UltraID3

        Try
            ID3Tag.Read(FileName)
            TT = ID3Tag.Title
            TA = ID3Tag.Artist
            TALB = ID3Tag.Album
        Catch ex As System.Exception
            TA = ""
            TT = ""
            TALB = ""
        End Try
    End Sub

    ''' <summary>
    ''' Works in place through ByRef and only raises letters to upper case, never lowering any: the
    ''' first character, any character after a space, '.', '_', '-' or '(', and the letter after
    ''' "Mc". "mcdonald's (live)" becomes "McDonald's (Live)".
    ''' </summary>
    Private Sub AutoCapitalize(ByRef sC As String)
        For X As Integer = 1 To Len(sC)
            If X = 1 Then
                Mid(sC, 1, 1) = UCase(Mid(sC, 1, 1))
            Else
                If Mid(sC, X - 1, 1) = " " Or Mid(sC, X - 1, 1) = "." Or Mid(sC, X - 1, 1) = "_" Or Mid(sC, X - 1, 1) = "-" Or Mid(sC, X - 1, 1) = "(" Then
                    If Mid(sC, X, 1) = " " Then
                    Else
                        Mid(sC, X, 1) = UCase(Mid(sC, X, 1))
                    End If
                End If

                ' A character whose two preceding characters are "Mc" is raised, so "Mcdonald"
                ' becomes "McDonald".
                If X > 2 Then
                    If Mid(sC, X - 2, 2) = "Mc" Then
                        If Mid(sC, X, 1) = " " Then
                        Else
                            Mid(sC, X, 1) = UCase(Mid(sC, X, 1))
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds a new DataView over dtFiles on each call, so it picks up a replaced table and the
    ''' current sort setting, then binds it and sets column visibility, the total and button states
    ''' from the view's row count.
    ''' </summary>
    Private Sub ShowData()
        Dim dv As New DataView

        dv.Table = dtFiles

        dv.Sort = My.Settings.GridSortFilter

        ' In versions mode only rows with a Versions value are shown, which FindVersions sets on
        ' one row per run of matching title and artist.
        If cmdShowVersions.Checked Then
            dv.RowFilter = "Versions IS NOT NULL"
        Else
            dv.RowFilter = ""
        End If

        ugTitles.DataSource = dv
        ugTitles.DataBind()
        ' Columns are addressed by position: the third column is hidden and the fourth shown in
        ' versions mode, and the reverse otherwise.
        ugTitles.DisplayLayout.Bands(0).Columns(2).Hidden = cmdShowVersions.Checked
        ugTitles.DisplayLayout.Bands(0).Columns(3).Hidden = Not cmdShowVersions.Checked
        lblTotal.Text = dv.Count.ToString

        ' Export and book generation are available only when the view has at least one row.
        If dv.Count > 0 Then
            cmdExportExcel.Enabled = True
            cmdExportCSV.Enabled = True
            cmdGenerate.Enabled = True
        Else
            cmdExportExcel.Enabled = False
            cmdExportCSV.Enabled = False
            cmdGenerate.Enabled = False
        End If


        ' In versions mode row selection is turned off and add, remove and delete are disabled
        ' while the filtered view is shown.
        If cmdShowVersions.Checked Then
            ugTitles.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
            cmAddSong.Enabled = False
            cmRemoveFilter.Enabled = False
            cmDeleteSongs.Enabled = False
        Else
            ugTitles.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.SingleAutoDrag
            cmAddSong.Enabled = True
            cmRemoveFilter.Enabled = True
            cmDeleteSongs.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds dtFiles as a copy sorted by artist, title and disc, so rows with the same title and
    ''' artist are adjacent, then writes a space-separated list of distinct two-character disc
    ''' prefixes on the last row of each run.
    ''' </summary>
    Private Sub FindVersions()
        ' The result is cached. Import, adding, removing, deleting and opening a file reset the flag
        ' so the next call recomputes.
        If VersionsCalculated Then Exit Sub

        lblMessage.Text = "Cleaning Up..."
        lbl2.Text = "Sorting Data..."
        panelProgress.Show()
        cmdCancelProgress.Enabled = False
        Application.DoEvents()
        Dim dr() As DataRow
        Dim dt As dsFiles.FilesDataTable
        ' An empty filter selects every row; the sort makes duplicates neighbours, which the scan
        ' below depends on.
        dr = dtFiles.Select("", "Artist, Title, DiscID")
        dt = New dsFiles.FilesDataTable
        dt.BeginLoadData()

        Dim drr As DataRow

        For Each drr In dr
            drr.Item("Versions") = Nothing
            dt.ImportRow(drr)
        Next

        dt.EndLoadData()

        ' From here on dtFiles refers to the new sorted table; ShowData builds its view from this
        ' new reference.
        dtFiles = dt

        lblMessage.Text = "Finding Duplicate Titles..."
        lbl2.Text = "Scanning..."
        panelProgress.Refresh()

        If dtFiles.Rows.Count > 0 Then
            Dim mCount As Long = 0
            Dim T As String = ""
            Dim A As String = ""
            Dim BT As Integer = 1

            Dim drNext As DataRow
            Dim drAdditional As DataRow


            Dim B As String = ""
            Dim C As String = ""

            ProgressBar1.Maximum = dtFiles.Rows.Count

            ' The loop runs one step past the last row; that extra step reuses the last row with
            ' the remembered title and artist cleared, forcing the final run to be written out.
            For X = 0 To dtFiles.Rows.Count
                ProgressBar1.Value = X
                ProgressBar1.Refresh()

                If X < dtFiles.Rows.Count Then
                    drNext = dtFiles.Rows(X)
                Else
                    drNext = dtFiles.Rows(X - 1)
                    A = ""
                    T = ""
                End If

                ' StrComp with Text ignores case, so "song" and "Song" by the same artist count as
                ' one title.
                If StrComp(drNext("Title"), T, CompareMethod.Text) = 0 And StrComp(drNext("Artist"), A, CompareMethod.Text) = 0 Then  ' same song
                    BT += 1
                Else  ' new song
                    ' For a run of BT rows ending at X - 1, prefixes are collected once each; disc
                    ' values PH05, SC01 and SC02 give "PH SC" on the SC02 row, while the other
                    ' rows in the run keep an empty Versions value.
                    If BT > 1 And X > 0 Then  ' old song with different versions, group accordingly  
                        C = ""
                        For mCount = X - BT To X - 1
                            drAdditional = dtFiles.Rows(mCount)
                            B = Mid(drAdditional("DiscID"), 1, 2)
                            If InStr(C, B) = 0 Then C = C & B & " "
                        Next
                        C = Trim(C)
                        drAdditional = dtFiles.Rows(X - 1)
                        drAdditional("Versions") = C
                    Else
                        If X > 0 Then  ' same song, but only one version
                            ' A title with only one row gets its own two-character prefix, so it
                            ' still passes the "Versions IS NOT NULL" filter.
                            dtFiles.Rows(X - 1)("Versions") = Mid(dtFiles.Rows(X - 1)("DiscID"), 1, 2)
                        End If
                    End If
                    T = drNext("Title")
                    A = drNext("Artist")
                    BT = 1
                End If
            Next
        End If

        VersionsCalculated = True
        panelProgress.Hide()
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Asks for book settings, computes versions if unique songs are wanted and not yet cached,
    ''' builds the sorted and filtered dvSongs view over dtFiles, runs a new report and opens it in
    ''' a viewer window.
    ''' </summary>
    Private Sub GenerateBook()
        Dim mOpen As DialogResult
        Dim GenerateProperties As New frmGenerateBook

        mOpen = GenerateProperties.ShowDialog(Me)

        If mOpen <> Windows.Forms.DialogResult.OK Then Exit Sub

        ' The unique-songs filter below depends on an up-to-date Versions column.
        If My.Settings.BookUseUniqueSongs = True And VersionsCalculated = False Then Call FindVersions()

        lblMessage.Text = "Generating Song List..."
        lbl2.Text = ""
        ProgressBar1.Value = 0
        panelProgress.Show()
        panelProgress.Refresh()
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor  ' change mouse cursor to reflect 'app is busy'
        MyReport = New arSongBook  ' create a new report
        Dim MyReportViewer As frmReportViewer   ' here is where we'll call the viewer

        Dim Filter As String
        ' Unique songs keeps only the rows FindVersions marked, one per run of matching title and
        ' artist.
        If My.Settings.BookUseUniqueSongs Then
            Filter = "Versions IS NOT NULL"
        Else
            Filter = ""
        End If

        ' The sort expression is chosen from BookSortByField; each choice ends in DiscID, either
        ' as a tiebreaker or as the only key.
        Select Case My.Settings.BookSortByField
            Case Is = "Artist"
                S = "Artist, Title, DiscID"
            Case Is = "Title"
                S = "Title, Artist, DiscID"
            Case Is = "DiscID"
                S = "DiscID"
        End Select

        ' Only current rows are included, so deleted rows are left out.
        dvSongs = New DataView(dtFiles, Filter, S, DataViewRowState.CurrentRows)

        ProgressBar1.Maximum = dvSongs.Count
        System.Windows.Forms.Application.DoEvents()

        MyReport.Document.Printer.PrinterName = ""
        MyReport.Run()
        panelProgress.Hide()
        Me.Cursor = Cursors.Default  ' change mouse cursor to reflect 'app is not busy'
        System.Windows.Forms.Application.DoEvents()

        ' The viewer is shown without blocking, so the main window stays usable while the book is
        ' open.
        MyReportViewer = New frmReportViewer
        MyReportViewer.Viewer1.Document = MyReport.Document
        MyReportViewer.Show()
    End Sub

    ''' <summary>
    ''' Removes every row whose sSearchField value contains sSearchText, compared without regard to
    ''' case, reports how many were removed and rebinds the grid.
    ''' </summary>
    Friend Sub RemoveFiles()
        Dim R As Integer
        Dim T As Integer
        lblMessage.Text = "Finding/Removing Songs..."
        lbl2.Text = ""
        ProgressBar1.Maximum = dtFiles.Rows.Count
        ProgressBar1.Value = 0
        panelProgress.Show()

        S = ""
        R = 0
        T = dtFiles.Rows.Count

        ugTitles.SuspendLayout()
        ugTitles.SuspendSummaryUpdates()

        dtFiles.BeginLoadData()

        ' Walking from the last row down means removing row X shifts only rows that have already
        ' been checked, so no row is skipped.
        For X = dtFiles.Rows.Count - 1 To 0 Step -1
            S = dtFiles.Rows(X).Item(sSearchField)
            If InStr(S, sSearchText, CompareMethod.Text) <> 0 Then
                dtFiles.RemoveFilesRow(dtFiles.Item(X))
                R += 1
            End If
            ' Turns the falling index into rising progress; with 100 rows, X = 99 shows 1 and X =
            ' 0 shows 100.
            ProgressBar1.Value = T - X
            System.Windows.Forms.Application.DoEvents()

            ' Cancel keeps the removals made so far; the cleanup below still runs.
            If Cancelled Then Exit For

        Next

        lblMessage.Text = "Synchronizing Data..."
        System.Windows.Forms.Application.DoEvents()
        dtFiles.EndLoadData()
        VersionsCalculated = False
        ugTitles.ResumeSummaryUpdates(True)
        ugTitles.ResumeLayout()
        lblMessage.Text = "Reloading Grid..."
        System.Windows.Forms.Application.DoEvents()
        Call ShowData()
        panelProgress.Hide()
        MsgBox(R.ToString & " songs removed from list", MsgBoxStyle.Information, "Finished")
    End Sub

    ''' <summary>
    ''' Moves each path in colBadFiles into sMoveBadFilesPath, keeping its file name.
    ''' </summary>
    Friend Sub MoveBadFiles()
        ' No target folder means nothing is moved and no message is shown.
        If sMoveBadFilesPath = "" Then Exit Sub

        lblMessage.Text = "Moving Files..."
        lbl2.Text = ""
        ProgressBar1.Maximum = colBadFiles.Count
        ProgressBar1.Value = 0
        panelProgress.Show()
        Dim T As Integer = 0
        S = ""  ' full filename
        Dim FI As System.IO.FileInfo
        Dim sF As String = ""  ' filename without path

        ' Each entry is a full path added during ImportTitles.
        For Each S In colBadFiles
            T += 1
            ProgressBar1.Value = T
            FI = New System.IO.FileInfo(S)
            sF = FI.Name()
            lbl2.Text = sF
            Application.DoEvents()
            ' Shell dialogs may ask about overwrites. DoNothing means a user cancel raises no
            ' exception. T counts attempted moves. Mono has no shell dialog and would replace a file
            ' of the same name without asking, so under Mono the user is asked first.
            If Environment.OSVersion.Platform = PlatformID.Unix AndAlso System.IO.File.Exists(sMoveBadFilesPath & "\" & sF) Then
                If MsgBox("The folder already holds a file named " & sF & ".  Replace it?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Replace File") = MsgBoxResult.No Then Continue For
            End If
            My.Computer.FileSystem.MoveFile(S, sMoveBadFilesPath & "\" & sF, FileIO.UIOption.AllDialogs, FileIO.UICancelOption.DoNothing)
        Next

        panelProgress.Hide()
        MsgBox(T.ToString & " songs moved", MsgBoxStyle.Information, "Finished Moving")
    End Sub

    ''' <summary>
    ''' Loads a list saved by menuSaveSLG and leaves the full list showing with versions marked
    ''' stale.
    ''' </summary>
    Private Sub OpenSLGFile(ByVal FileName As String)
        Me.Cursor = Cursors.WaitCursor

        dtFiles.BeginLoadData()
        ' The table is not cleared first, so the file's rows are added to whatever is already
        ' loaded.
        dtFiles.ReadXml(FileName)
        dtFiles.EndLoadData()
        VersionsCalculated = False
        cmdShowVersions.Checked = False
        cmDeleteSongs.Visible = True
        cmRemoveFilter.Visible = True
        Call ShowData()
        Me.Cursor = Cursors.Default
    End Sub
End Class
End Namespace
