' Edits the book and page settings held in modMain.Config through three tabs of controls, and
' persists them only when Generate is pressed. On load, the controls are filled either from stored
' values or, when the stored font size is 0, from the preset selected in ddlPresets via SetPreset.
' SetPreset sets the layout controls, calls ShowVisibleDataColumns to show the column panels, then
' reapplies the alignments that call reset, and finally calls SetDataColumns to limit the field
' lists to Versions or DiscID. Generate copies the controls back into Config, calls
' modMain.SaveConfig and disposes the form; Cancel disposes without writing anything.
Option Strict Off
Option Explicit On 
Namespace Song_List_Generator
Public Class frmGenerateBook

    Private Sub frmGenerateBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'LAYOUT TAB

        'Load custom message values
        txtUL.Text = modMain.Config.CustomMessageLEFT
        txtUR.Text = modMain.Config.CustomMessageRIGHT

        ' The preset index is restored before the branch below because SetPreset reads
        ' ddlPresets.SelectedIndex to choose which preset to apply.
        ddlPresets.SelectedIndex = modMain.Config.BookPreset

        'If font size is not set, assume that settings should be loaded from presets
        If modMain.Config.BookFontSize = 0 Then

            SetPreset()

        Else

            'Load stored book settings
            ddlPageColumnCount.Text = modMain.Config.BookPageColumnCount
            ' Option Strict Off lets these numeric Config values be assigned to Text with an
            ' implicit conversion to string.
            ddlFontSize.Text = modMain.Config.BookFontSize
            ddlSort.SelectedItem = modMain.Config.BookSortByField
            cbGroupArtist.Checked = modMain.Config.BookUseArtistGrouping
            ' Changing Checked here raises CheckedChanged, which runs SetDataColumns; if the
            ' stored value equals the current check state, no event fires and this branch never
            ' rebuilds the field lists.
            cbUseUniqueSongs.Checked = modMain.Config.BookUseUniqueSongs
            ' Config holds the column count (1 to 3) while the list is zero-based, so a stored
            ' count of 2 selects index 1.
            ddlDataColumnCount.SelectedIndex = modMain.Config.BookDataColumnCount - 1
            ' This must run before the alignment lines below, because ShowVisibleDataColumns
            ' overwrites all three alignments with its defaults; the stored alignments then
            ' replace them.
            ShowVisibleDataColumns()

            'Get data column settings
            ddlDataColumn1Field.Text = modMain.Config.BookDataColumn1Field
            ddlDataColumn1Align.SelectedIndex = modMain.Config.BookDataColumn1Align
            ddlDataColumn1Width.Text = modMain.Config.BookDataColumn1Width

            ddlDataColumn2Field.Text = modMain.Config.BookDataColumn2Field
            ddlDataColumn2Align.SelectedIndex = modMain.Config.BookDataColumn2Align
            ddlDataColumn2Width.Text = modMain.Config.BookDataColumn2Width

            ddlDataColumn3Field.Text = modMain.Config.BookDataColumn3Field
            ddlDataColumn3Align.SelectedIndex = modMain.Config.BookDataColumn3Align
            ddlDataColumn3Width.Text = modMain.Config.BookDataColumn3Width

            'Load version limit settings
            cbVersionLimiter.Checked = modMain.Config.BookLimitVersions
            ddlVersionsLimit.Text = modMain.Config.BookVersionsLimit

        End If

        ' Only index 0 allows artist grouping; unlike the ddlSort handler, this leaves the Checked
        ' state as loaded.
        If ddlSort.SelectedIndex = 0 Then
            cbGroupArtist.Enabled = True
        Else
            cbGroupArtist.Enabled = False
        End If

        'PAGE TAB

        txtPageSizeWidth.Text = modMain.Config.PageSizeWidth.ToString
        txtPageSizeHeight.Text = modMain.Config.PageSizeHeight.ToString

        txtPageMarginTop.Text = modMain.Config.PageMarginTop.ToString
        txtPageMarginBottom.Text = modMain.Config.PageMarginBottom.ToString
        txtPageMarginLeft.Text = modMain.Config.PageMarginLeft.ToString
        txtPageMarginRight.Text = modMain.Config.PageMarginRight.ToString
        cbPageFlipEvenPageMargins.Checked = modMain.Config.PageFlipEvenPageMargins

        cbShowDatePrinted.Checked = modMain.Config.PageShowDatePrinted
        cbShowPageNumbers.Checked = modMain.Config.PageShowPageNumbers

        'EFFECTS TAB

        ufpULtext.Text = modMain.Config.PageULFontName
        ufpURtext.Text = modMain.Config.PageURFontName

        cbShowBookType.Checked = modMain.Config.PageShowBookType

        rbStandardStyle.Checked = modMain.Config.PageUseStandardVisualStyle
        ' The two radio buttons are driven from one Boolean, so the black-and-white option is
        ' simply the inverse of the standard style flag.
        rbBlackWhiteStyle.Checked = Not modMain.Config.PageUseStandardVisualStyle

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user choice, not when code sets SelectedIndex
    ''' during load, so loading a stored preset index does not overwrite the stored settings.
    ''' </summary>
    Private Sub ddlPresets_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlPresets.SelectionChangeCommitted
        SetPreset()
    End Sub

    ''' <summary>
    ''' Picking a sort field forces grouping on and enabled for "Artist" and turns it off and
    ''' disables it for any other field.
    ''' </summary>
    Private Sub ddlSort_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlSort.SelectionChangeCommitted
        If ddlSort.Text = "Artist" Then
            cbGroupArtist.Enabled = True
            cbGroupArtist.Checked = True
        Else
            cbGroupArtist.Enabled = False
            cbGroupArtist.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for code changes as well as clicks, so setting this box inside
    ''' SetPreset can run SetDataColumns before SetPreset's own final call.
    ''' </summary>
    Private Sub cbUseUniqueSongs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUseUniqueSongs.CheckedChanged
        SetDataColumns()
    End Sub

    Private Sub ddlDataColumnCount_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlDataColumnCount.SelectionChangeCommitted
        Me.ShowVisibleDataColumns()
    End Sub

    ''' <summary>
    ''' Disposing discards every edit on all tabs; Config is changed only by Generate.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Writes each tab's controls into modMain.Config in order, then saves and closes the form.
    ''' </summary>
    Private Sub cmdGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenerate.Click

        'LAYOUT TAB

        modMain.Config.BookPreset = ddlPresets.SelectedIndex

        modMain.Config.CustomMessageLEFT = txtUL.Text
        modMain.Config.CustomMessageRIGHT = txtUR.Text

        ' Page and data column counts are stored as index + 1, so index 1 is saved as 2.
        modMain.Config.BookPageColumnCount = ddlPageColumnCount.SelectedIndex + 1
        ' Val reads the leading number and yields 0 for text it can't parse; "9" gives 9, an empty
        ' box gives 0, which makes the next load apply presets instead of stored values.
        modMain.Config.BookFontSize = Val(ddlFontSize.Text)

        modMain.Config.BookSortByField = ddlSort.Text

        modMain.Config.BookUseArtistGrouping = cbGroupArtist.Checked
        modMain.Config.BookUseUniqueSongs = cbUseUniqueSongs.Checked

        modMain.Config.BookDataColumnCount = ddlDataColumnCount.SelectedIndex + 1

        modMain.Config.BookDataColumn1Field = ddlDataColumn1Field.Text
        modMain.Config.BookDataColumn2Field = ddlDataColumn2Field.Text
        modMain.Config.BookDataColumn3Field = ddlDataColumn3Field.Text

        modMain.Config.BookDataColumn1Align = ddlDataColumn1Align.SelectedIndex
        modMain.Config.BookDataColumn2Align = ddlDataColumn2Align.SelectedIndex
        modMain.Config.BookDataColumn3Align = ddlDataColumn3Align.SelectedIndex

        ' The widths go through Val as well, so a blank width is stored as 0 rather than raising
        ' an error.
        modMain.Config.BookDataColumn1Width = Val(ddlDataColumn1Width.Text)
        modMain.Config.BookDataColumn2Width = Val(ddlDataColumn2Width.Text)
        modMain.Config.BookDataColumn3Width = Val(ddlDataColumn3Width.Text)

        modMain.Config.BookLimitVersions = cbVersionLimiter.Checked
        ' Assigned straight from Text; Option Strict Off performs the implicit conversion to the
        ' Config field's type.
        modMain.Config.BookVersionsLimit = ddlVersionsLimit.Text

        'PAGE TAB

        modMain.Config.PageSizeWidth = CDec(txtPageSizeWidth.Text)
        modMain.Config.PageSizeHeight = CDec(txtPageSizeHeight.Text)
        modMain.Config.PageMarginTop = CDec(txtPageMarginTop.Text)
        modMain.Config.PageMarginBottom = CDec(txtPageMarginBottom.Text)
        modMain.Config.PageMarginLeft = CDec(txtPageMarginLeft.Text)
        modMain.Config.PageMarginRight = CDec(txtPageMarginRight.Text)

        modMain.Config.PageFlipEvenPageMargins = cbPageFlipEvenPageMargins.Checked

        modMain.Config.PageShowDatePrinted = cbShowDatePrinted.Checked
        modMain.Config.PageShowPageNumbers = cbShowPageNumbers.Checked

        modMain.Config.PageULFontName = ufpULtext.Text
        modMain.Config.PageURFontName = ufpURtext.Text

        modMain.Config.PageShowBookType = cbShowBookType.Checked

        ' Only the standard radio button is read; black-and-white is saved as False here.
        modMain.Config.PageUseStandardVisualStyle = rbStandardStyle.Checked

        modMain.SaveConfig()

        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Maps the count index 0, 1 or 2 to showing panels 1, 1–2 or 1–3, and resets the alignments so
    ''' that the last visible column gets alignment index 2 and the others 0; with one column, all
    ''' are 0. Any other index changes nothing.
    ''' </summary>
    Private Sub ShowVisibleDataColumns()

        Select Case ddlDataColumnCount.SelectedIndex
            Case 0
                panelDC1.Visible = True
                panelDC2.Visible = False
                panelDC3.Visible = False

                ddlDataColumn1Align.SelectedIndex = 0
                ddlDataColumn2Align.SelectedIndex = 0
                ddlDataColumn3Align.SelectedIndex = 0
            Case 1
                panelDC1.Visible = True
                panelDC2.Visible = True
                panelDC3.Visible = False

                ddlDataColumn1Align.SelectedIndex = 0
                ddlDataColumn2Align.SelectedIndex = 2
                ddlDataColumn3Align.SelectedIndex = 0
            Case 2
                panelDC1.Visible = True
                panelDC2.Visible = True
                panelDC3.Visible = True

                ddlDataColumn1Align.SelectedIndex = 0
                ddlDataColumn2Align.SelectedIndex = 0
                ddlDataColumn3Align.SelectedIndex = 2
        End Select

    End Sub

    ''' <summary>
    ''' Applies one of nine presets, indexes 0 to 8; presets 0 to 4 use unique songs with a Versions
    ''' column, and 5 to 8 use non-unique songs. An index outside 0 to 8 leaves the controls as they
    ''' are but still runs SetDataColumns.
    ''' </summary>
    Private Sub SetPreset()

        Select Case ddlPresets.SelectedIndex
            Case 0
                ddlPageColumnCount.Text = 1
                ddlFontSize.Text = 12

                ddlSort.SelectedIndex = 0
                cbGroupArtist.Enabled = True
                cbGroupArtist.Checked = True
                ' Setting this box can trigger SetDataColumns through CheckedChanged while the
                ' field texts still hold earlier values; the call at the end of SetPreset repeats
                ' it once the fields are set.
                cbUseUniqueSongs.Checked = True

                ' Index 1 means two data columns; the alignments below are set after
                ' ShowVisibleDataColumns because that call resets them.
                ddlDataColumnCount.SelectedIndex = 1
                ShowVisibleDataColumns()

                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0
                ddlDataColumn1Width.Text = 80

                ddlDataColumn2Field.Text = "Versions"
                ddlDataColumn2Align.SelectedIndex = 2
                ddlDataColumn2Width.Text = 20

                cbVersionLimiter.Checked = True
                ' Caps the versions shown per song at 4; preset 2 uses 3 instead.
                ddlVersionsLimit.Text = 4

            Case 1
                ddlPageColumnCount.Text = 2
                ddlFontSize.Text = 9

                ddlSort.SelectedIndex = 0
                cbGroupArtist.Enabled = True
                cbGroupArtist.Checked = True
                cbUseUniqueSongs.Checked = True

                ddlDataColumnCount.SelectedIndex = 1
                ShowVisibleDataColumns()

                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0
                ddlDataColumn1Width.Text = 80

                ddlDataColumn2Field.Text = "Versions"
                ddlDataColumn2Align.SelectedIndex = 2
                ddlDataColumn2Width.Text = 20

                cbVersionLimiter.Checked = True
                ddlVersionsLimit.Text = 4
            Case 2
                ddlPageColumnCount.Text = 3
                ddlFontSize.Text = 6

                ddlSort.SelectedIndex = 0
                cbGroupArtist.Enabled = True
                cbGroupArtist.Checked = True
                cbUseUniqueSongs.Checked = True

                ddlDataColumnCount.SelectedIndex = 1
                ShowVisibleDataColumns()

                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0
                ddlDataColumn1Width.Text = 80

                ddlDataColumn2Field.Text = "Versions"
                ddlDataColumn2Align.SelectedIndex = 2
                ddlDataColumn2Width.Text = 20

                cbVersionLimiter.Checked = True
                ddlVersionsLimit.Text = 3
            Case 3
                ddlPageColumnCount.Text = 1
                ddlFontSize.Text = 11

                ' Sort index 1 is not the artist sort, so grouping is disabled and cleared,
                ' matching the rule in the ddlSort handler.
                ddlSort.SelectedIndex = 1
                cbGroupArtist.Enabled = False
                cbGroupArtist.Checked = False
                cbUseUniqueSongs.Checked = True

                ddlDataColumnCount.SelectedIndex = 2
                ShowVisibleDataColumns()

                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0
                ddlDataColumn1Width.Text = 40

                ddlDataColumn2Field.Text = "Artist"
                ddlDataColumn2Align.SelectedIndex = 0
                ddlDataColumn2Width.Text = 40

                ddlDataColumn3Field.Text = "Versions"
                ddlDataColumn3Align.SelectedIndex = 2
                ddlDataColumn3Width.Text = 20

                cbVersionLimiter.Checked = True
                ddlVersionsLimit.Text = 4

            Case 4
                ddlPageColumnCount.Text = 2
                ddlFontSize.Text = 8

                ddlSort.SelectedIndex = 1
                cbGroupArtist.Enabled = False
                cbGroupArtist.Checked = False
                cbUseUniqueSongs.Checked = True

                ddlDataColumnCount.SelectedIndex = 2
                ShowVisibleDataColumns()

                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0
                ddlDataColumn1Width.Text = 40

                ddlDataColumn2Field.Text = "Artist"
                ddlDataColumn2Align.SelectedIndex = 0
                ddlDataColumn2Width.Text = 40

                ddlDataColumn3Field.Text = "Versions"
                ddlDataColumn3Align.SelectedIndex = 2
                ddlDataColumn3Width.Text = 20

                cbVersionLimiter.Checked = True
                ddlVersionsLimit.Text = 4


                ' Karaoke Track Inventory
            Case 5
                ddlPageColumnCount.Text = 7
                ddlFontSize.Text = 7

                ' Sort index 2 is used only by this preset, which lists a single full-width DiscID
                ' column for non-unique songs.
                ddlSort.SelectedIndex = 2
                cbGroupArtist.Enabled = False
                cbGroupArtist.Checked = False
                cbUseUniqueSongs.Checked = False

                ddlDataColumnCount.SelectedIndex = 0
                ShowVisibleDataColumns()

                ddlDataColumn1Field.Text = "DiscID"
                ddlDataColumn1Align.SelectedIndex = 0
                ddlDataColumn1Width.Text = 100

                cbVersionLimiter.Checked = False
                ' With the limiter off, the limit is set to 0 so no stale value remains in the
                ' box.
                ddlVersionsLimit.Text = 0

                'MP3 music inventory
            Case 6
                ddlPageColumnCount.Text = 3
                ddlFontSize.Text = 9

                ddlSort.SelectedIndex = 0
                cbGroupArtist.Enabled = True
                cbGroupArtist.Checked = True
                cbUseUniqueSongs.Checked = False

                ddlDataColumnCount.SelectedIndex = 0
                ShowVisibleDataColumns()

                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0
                ddlDataColumn1Width.Text = 100

                cbVersionLimiter.Checked = False
                ddlVersionsLimit.Text = 0
            Case 7
                ddlPageColumnCount.Text = 4
                ddlFontSize.Text = 7

                ddlSort.SelectedIndex = 0
                cbGroupArtist.Enabled = True
                cbGroupArtist.Checked = True
                cbUseUniqueSongs.Checked = False

                ddlDataColumnCount.SelectedIndex = 0
                ShowVisibleDataColumns()

                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0
                ddlDataColumn1Width.Text = 100

                cbVersionLimiter.Checked = False
                ddlVersionsLimit.Text = 0

            Case 8
                ddlPageColumnCount.Text = 2
                ddlFontSize.Text = 8

                ddlSort.SelectedIndex = 1
                cbGroupArtist.Enabled = False
                cbGroupArtist.Checked = False
                cbUseUniqueSongs.Checked = False

                ' Two columns, Title and Artist at 50 each, with no Versions or DiscID field, so
                ' SetDataColumns swaps nothing for this preset.
                ddlDataColumnCount.SelectedIndex = 1
                ShowVisibleDataColumns()

                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0
                ddlDataColumn1Width.Text = 50

                ddlDataColumn2Field.Text = "Artist"
                ddlDataColumn2Align.SelectedIndex = 0
                ddlDataColumn2Width.Text = 50

                cbVersionLimiter.Checked = False
                ddlVersionsLimit.Text = 0

        End Select

        ' Runs after the fields are assigned so that the unique-songs setting decides the final
        ' field values and list contents; for example, preset 5 keeps DiscID because unique songs
        ' is off.
        SetDataColumns()

    End Sub

    ''' <summary>
    ''' Rewrites any conflicting field text first, then rebuilds each of the three lists with
    ''' Artist, Title and one of Versions or DiscID.
    ''' </summary>
    Private Sub SetDataColumns()
        'Called by SetPreset, so that values are correctly limited
        'regardless of the Data Column Field selection settings
        'from the book preset.

        If cbUseUniqueSongs.Checked = True Then

            ' In unique-songs mode DiscID is not offered, so a column showing DiscID becomes
            ' Versions; for example, a DiscID column 1 switches to Versions.
            If ddlDataColumn1Field.Text = "DiscID" Then ddlDataColumn1Field.Text = "Versions"
            If ddlDataColumn2Field.Text = "DiscID" Then ddlDataColumn2Field.Text = "Versions"
            If ddlDataColumn3Field.Text = "DiscID" Then ddlDataColumn3Field.Text = "Versions"

            ddlDataColumn1Field.Items.Clear()
            ddlDataColumn1Field.Items.Add("Artist")
            ddlDataColumn1Field.Items.Add("Title")
            ddlDataColumn1Field.Items.Add("Versions")

            ddlDataColumn2Field.Items.Clear()
            ddlDataColumn2Field.Items.Add("Artist")
            ddlDataColumn2Field.Items.Add("Title")
            ddlDataColumn2Field.Items.Add("Versions")

            ddlDataColumn3Field.Items.Clear()
            ddlDataColumn3Field.Items.Add("Artist")
            ddlDataColumn3Field.Items.Add("Title")
            ddlDataColumn3Field.Items.Add("Versions")
        Else
            ' The reverse swap: without unique songs, a Versions column becomes DiscID.
            If ddlDataColumn1Field.Text = "Versions" Then ddlDataColumn1Field.Text = "DiscID"
            If ddlDataColumn2Field.Text = "Versions" Then ddlDataColumn2Field.Text = "DiscID"
            If ddlDataColumn3Field.Text = "Versions" Then ddlDataColumn3Field.Text = "DiscID"

            ddlDataColumn1Field.Items.Clear()
            ddlDataColumn1Field.Items.Add("Artist")
            ddlDataColumn1Field.Items.Add("Title")
            ddlDataColumn1Field.Items.Add("DiscID")

            ddlDataColumn2Field.Items.Clear()
            ddlDataColumn2Field.Items.Add("Artist")
            ddlDataColumn2Field.Items.Add("Title")
            ddlDataColumn2Field.Items.Add("DiscID")

            ddlDataColumn3Field.Items.Clear()
            ddlDataColumn3Field.Items.Add("Artist")
            ddlDataColumn3Field.Items.Add("Title")
            ddlDataColumn3Field.Items.Add("DiscID")
        End If
    End Sub

    ''' <summary>
    ''' Resets only the page size, the margins and the even-page flip; the date and page-number
    ''' boxes on this tab are reset by the effects button instead. Nothing is saved until Generate.
    ''' </summary>
    Private Sub cmdRestorePageDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestorePageDefaults.Click

        txtPageSizeWidth.Text = 8.5
        txtPageSizeHeight.Text = 11

        txtPageMarginTop.Text = 0.8
        txtPageMarginBottom.Text = 1
        txtPageMarginLeft.Text = 0.8
        txtPageMarginRight.Text = 0.8

        cbPageFlipEvenPageMargins.Checked = False

    End Sub

    ''' <summary>
    ''' Also resets the date-printed and page-number checkboxes, which are loaded with the page
    ''' settings; like the page reset, it changes only the controls.
    ''' </summary>
    Private Sub cmdRestoreDefaultEffects_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreDefaultEffects.Click

        Me.ufpULtext.Text = "Arial"
        Me.ufpURtext.Text = "Arial"

        Me.cbShowBookType.Checked = True
        Me.cbShowDatePrinted.Checked = True
        Me.cbShowPageNumbers.Checked = True

        Me.rbStandardStyle.Checked = True

    End Sub

End Class
End Namespace
