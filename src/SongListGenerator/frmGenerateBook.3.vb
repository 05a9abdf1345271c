#Region "Imports"
Imports ActiveReports
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
#End Region

Namespace SongListGenerator
Partial Public Class frmGenerateBook
    Inherits System.Windows.Forms.Form

#Region "Preset and default settings"

    ''' <summary>
    ''' Case numbers follow the order of the items in ddlPresets, so reordering that list changes
    ''' which layout each entry gives. In every preset the widths of the visible data columns add up
    ''' to 100, e.g. 40 + 40 + 20 with three columns, or 100 with one.
    ''' </summary>
    Private Sub SetPreset()
        Select Case ddlPresets.SelectedIndex
            Case 0 '3 column Large font
                ' Numbers are likewise converted implicitly to Text here, so these combo boxes
                ' hold text rather than numbers.
                ddlPageColumnCount.Text = 3
                ddlFontSize.Text = 9
                ddlArtistFontSize.Text = 9
                ddlSort.SelectedIndex = 0 'album
                cbGroupArtist.Enabled = True
                cbGroupArtist.Checked = True
                cbUseUniqueSongs.Checked = False
                ddlDataColumnCount.SelectedIndex = 0
                ' ShowVisibleDataColumns resets every alignment, so it has to run after the column
                ' count is set and before the preset's own alignments. Otherwise the alignments
                ' set below would be overwritten.
                ShowVisibleDataColumns()
                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0 'left
                ddlDataColumn1Width.Text = 100
                ddlVersionsLimit.Text = 0
            Case 1 '4 column Small font
                ddlPageColumnCount.Text = 4
                ddlFontSize.Text = 7
                ddlArtistFontSize.Text = 7
                ddlSort.SelectedIndex = 0 'album
                cbGroupArtist.Enabled = True
                cbGroupArtist.Checked = True
                cbUseUniqueSongs.Checked = False
                ddlDataColumnCount.SelectedIndex = 0
                ShowVisibleDataColumns()
                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0 'left
                ddlDataColumn1Width.Text = 100
                ddlVersionsLimit.Text = 0
            Case 2 '2 column by title
                ddlPageColumnCount.Text = 2
                ddlFontSize.Text = 8
                ddlArtistFontSize.Text = 8
                ddlSort.SelectedIndex = 1 'song title
                cbGroupArtist.Enabled = False
                cbGroupArtist.Checked = False
                cbUseUniqueSongs.Checked = False
                ddlDataColumnCount.SelectedIndex = 1
                ShowVisibleDataColumns()
                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0 'left
                ddlDataColumn1Width.Text = 50
                ddlDataColumn2Field.Text = "Artist"
                ddlDataColumn2Align.SelectedIndex = 0 'left
                ddlDataColumn2Width.Text = 50
                ddlVersionsLimit.Text = 0
            Case 3 '1 wide column unique songs, large font
                ddlPageColumnCount.Text = 1
                ddlFontSize.Text = 12
                ddlArtistFontSize.Text = 12
                ddlSort.SelectedIndex = 0 'album
                cbGroupArtist.Enabled = True
                cbGroupArtist.Checked = True
                cbUseUniqueSongs.Checked = True
                ddlDataColumnCount.SelectedIndex = 1
                ShowVisibleDataColumns()
                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0 'left
                ddlDataColumn1Width.Text = 80
                ddlDataColumn2Field.Text = "Versions"
                ddlDataColumn2Align.SelectedIndex = 2 'right
                ddlDataColumn2Width.Text = 20
                ddlVersionsLimit.Text = 4
            Case 4 '2 wide columns unique songs
                ddlPageColumnCount.Text = 2
                ddlFontSize.Text = 9
                ddlArtistFontSize.Text = 9
                ddlSort.SelectedIndex = 0 'album
                cbGroupArtist.Enabled = True
                cbGroupArtist.Checked = True
                cbUseUniqueSongs.Checked = True
                ddlDataColumnCount.SelectedIndex = 1
                ShowVisibleDataColumns()
                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0 'left
                ddlDataColumn1Width.Text = 80
                ddlDataColumn2Field.Text = "Versions"
                ddlDataColumn2Align.SelectedIndex = 2 'right
                ddlDataColumn2Width.Text = 20
                ddlVersionsLimit.Text = 3
            Case 5 '2 wide columns repeating songs, catalog
                ddlPageColumnCount.Text = 2
                ddlFontSize.Text = 8
                ddlArtistFontSize.Text = 8
                ddlSort.SelectedIndex = 0 'album
                cbGroupArtist.Enabled = True
                cbGroupArtist.Checked = True
                cbUseUniqueSongs.Checked = False
                ddlDataColumnCount.SelectedIndex = 1
                ShowVisibleDataColumns()
                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0 'left
                ddlDataColumn1Width.Text = 75
                ddlDataColumn2Field.Text = "DiscID"
                ddlDataColumn2Align.SelectedIndex = 2 'right
                ddlDataColumn2Width.Text = 25
                ddlVersionsLimit.Text = 3
            Case 6 '3 wide columns unique songs, catalog
                ddlPageColumnCount.Text = 3
                ddlFontSize.Text = 6
                ddlArtistFontSize.Text = 6
                ddlSort.SelectedIndex = 0 'album
                cbGroupArtist.Enabled = True
                cbGroupArtist.Checked = True
                cbUseUniqueSongs.Checked = True
                ddlDataColumnCount.SelectedIndex = 1
                ShowVisibleDataColumns()
                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0 'left
                ddlDataColumn1Width.Text = 75
                ddlDataColumn2Field.Text = "Versions"
                ddlDataColumn2Align.SelectedIndex = 2 'right
                ddlDataColumn2Width.Text = 25
                ddlVersionsLimit.Text = 3
            Case 7 '1 wide columns sorted by title
                ddlPageColumnCount.Text = 1
                ddlFontSize.Text = 11
                ddlArtistFontSize.Text = 11
                ddlSort.SelectedIndex = 1 'title
                cbGroupArtist.Enabled = False
                cbGroupArtist.Checked = False
                cbUseUniqueSongs.Checked = True
                ddlDataColumnCount.SelectedIndex = 2
                ShowVisibleDataColumns()
                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0 'left
                ddlDataColumn1Width.Text = 40
                ddlDataColumn2Field.Text = "Artist"
                ddlDataColumn2Align.SelectedIndex = 0 'left
                ddlDataColumn2Width.Text = 40
                ddlDataColumn3Field.Text = "Versions"
                ddlDataColumn3Align.SelectedIndex = 2 'right
                ddlDataColumn3Width.Text = 20
                ddlVersionsLimit.Text = 4
            Case 8 '2 wide columns sorted by title
                ddlPageColumnCount.Text = 2
                ddlFontSize.Text = 8
                ddlArtistFontSize.Text = 8
                ddlSort.SelectedIndex = 1 'title
                cbGroupArtist.Enabled = False
                cbGroupArtist.Checked = False
                cbUseUniqueSongs.Checked = True
                ddlDataColumnCount.SelectedIndex = 2
                ShowVisibleDataColumns()
                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0 'left
                ddlDataColumn1Width.Text = 40
                ddlDataColumn2Field.Text = "Artist"
                ddlDataColumn2Align.SelectedIndex = 0 'left
                ddlDataColumn2Width.Text = 40
                ddlDataColumn3Field.Text = "Versions"
                ddlDataColumn3Align.SelectedIndex = 2 'right
                ddlDataColumn3Width.Text = 20
                ddlVersionsLimit.Text = 3
            Case 9 '2 wide columns sorted by title, catalog
                ddlPageColumnCount.Text = 2
                ddlFontSize.Text = 7
                ddlArtistFontSize.Text = 7
                ddlSort.SelectedIndex = 1 'title
                cbGroupArtist.Enabled = False
                cbGroupArtist.Checked = False
                cbUseUniqueSongs.Checked = False
                ddlDataColumnCount.SelectedIndex = 2
                ShowVisibleDataColumns()
                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0 'left
                ddlDataColumn1Width.Text = 40
                ddlDataColumn2Field.Text = "Artist"
                ddlDataColumn2Align.SelectedIndex = 0 'left
                ddlDataColumn2Width.Text = 40
                ddlDataColumn3Field.Text = "DiscID"
                ddlDataColumn3Align.SelectedIndex = 2 'right
                ddlDataColumn3Width.Text = 20
                ddlVersionsLimit.Text = 3
            Case 10 '7 wide columns sorted by discid
                ddlPageColumnCount.Text = 7
                ddlFontSize.Text = 7
                ddlArtistFontSize.Text = 7
                ddlSort.SelectedIndex = 2 'discid
                cbGroupArtist.Enabled = False
                cbGroupArtist.Checked = False
                cbUseUniqueSongs.Checked = False
                ddlDataColumnCount.SelectedIndex = 0
                ShowVisibleDataColumns()
                ddlDataColumn1Field.Text = "DiscID"
                ddlDataColumn1Align.SelectedIndex = 0 'left
                ddlDataColumn1Width.Text = 100
                ddlVersionsLimit.Text = 0
        End Select
        ' This runs after the field names are set, so a name not offered in the current mode gets
        ' swapped. For example, DiscID becomes Versions when unique songs is ticked. A preset
        ' index outside 0 to 10 changes nothing except this rebuild.
        SetDataColumns()
    End Sub

    ''' <summary>
    ''' Rebuilds the three field lists for the current unique-songs setting. Versions is offered
    ''' only with unique songs and DiscID only without them, while Artist and Title are always
    ''' offered.
    ''' </summary>
    Private Sub SetDataColumns()
        ' The chosen names are read before the lists are cleared so each column keeps its choice
        ' through the rebuild.
        Dim d1, d2, d3 As String
        d1 = ddlDataColumn1Field.Text
        d2 = ddlDataColumn2Field.Text
        d3 = ddlDataColumn3Field.Text

        If cbUseUniqueSongs.Checked Then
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
            ' A column showing DiscID moves to Versions in the same slot, so switching modes never
            ' leaves a column on a field its list no longer holds.
            If d1 = "DiscID" Then d1 = "Versions"
            If d2 = "DiscID" Then d2 = "Versions"
            If d3 = "DiscID" Then d3 = "Versions"
        Else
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
            If d1 = "Versions" Then d1 = "DiscID"
            If d2 = "Versions" Then d2 = "DiscID"
            If d3 = "Versions" Then d3 = "DiscID"
        End If

        ' Text is written back even when it matches no item, so a blank or typed name passes
        ' through unchanged.
        ddlDataColumn1Field.Text = d1
        ddlDataColumn2Field.Text = d2
        ddlDataColumn3Field.Text = d3
    End Sub

#End Region

#Region "UI Events"

    '===================================== Display Event Handlers
    Private Sub cbShowPreferredVersionsFirst_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The preferred versions list and its button appear only while the option is ticked. The
        ' text is kept while hidden.
        cmdSelectPreferredVersions.Visible = cbShowPreferredVersionsFirst.Checked
        txtPreferredVersions.Visible = cbShowPreferredVersionsFirst.Checked
    End Sub

    Private Sub cbVersionsLimited_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The show-quantity option only applies while versions are limited, so it is disabled
        ' otherwise but keeps its checked state.
        cbVersionsShowQtyOnLimitExceed.Enabled = cbVersionsLimited.Checked
    End Sub

    Private Sub cmdSelectPreferredVersions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim response As String
        ' The current list is offered as the starting answer so it can be edited rather than
        ' retyped.
        response = InputBox("Enter the 2 digit versions separated by spaces.  The order you choose will be preserved as the order to place them.", "Select Preferred Versions", txtPreferredVersions.Text)
        ' InputBox returns an empty string on Cancel, so an empty answer keeps the current list.
        ' This also means the list cannot be cleared from here.
        If response <> "" Then
            txtPreferredVersions.Text = response
        End If
    End Sub

    '===================================== Options Event Handlers

    '-------------------- PresetFrame
    Private Sub ddlPresets_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)
        SetPreset()
    End Sub

    ''' <summary>
    ''' Grouping by artist is allowed only when the sort text is exactly "Artist", and any other
    ''' sort clears and locks it. Presets set the checkbox directly rather than going through this.
    ''' </summary>
    Private Sub ddlSort_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)
        If ddlSort.Text = "Artist" Then
            cbGroupArtist.Enabled = True
            cbGroupArtist.Checked = True
        Else
            cbGroupArtist.Enabled = False
            cbGroupArtist.Checked = False
        End If
    End Sub

    '-------------------- DataColumnsFrame
    Private Sub cbUseUniqueSongs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Switching modes swaps DiscID and Versions in the field lists. The versions options are
        ' shown only with unique songs.
        SetDataColumns()
        gbVersions.Visible = cbUseUniqueSongs.Checked
    End Sub

    Private Sub ddlDataColumnCount_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)
        ShowVisibleDataColumns()
    End Sub

    ''' <summary>
    ''' Shows one panel per data column and resets alignments for that count. With two or more
    ''' columns the last visible one goes right and the rest go left.
    ''' </summary>
    Private Sub ShowVisibleDataColumns()
        ' An index outside 0 to 2 leaves the panels and alignments untouched.
        Select Case ddlDataColumnCount.SelectedIndex
            Case 0 '1 col
                panelDC1.Visible = True
                panelDC2.Visible = False
                panelDC3.Visible = False
                ddlDataColumn1Align.SelectedIndex = 0 'left
                ddlDataColumn2Align.SelectedIndex = 0 'left use default align for invisible column
                ddlDataColumn3Align.SelectedIndex = 0 'left use default align for invisible column
            Case 1 '2 col
                panelDC1.Visible = True
                panelDC2.Visible = True
                panelDC3.Visible = False
                ddlDataColumn1Align.SelectedIndex = 0 'left
                ddlDataColumn2Align.SelectedIndex = 2 'right
                ddlDataColumn3Align.SelectedIndex = 0 'left use default align for invisible column
            Case 2 '3 col
                panelDC1.Visible = True
                panelDC2.Visible = True
                panelDC3.Visible = True
                ddlDataColumn1Align.SelectedIndex = 0 'left
                ddlDataColumn2Align.SelectedIndex = 0 'left
                ddlDataColumn3Align.SelectedIndex = 2 'right
        End Select
    End Sub


    ''' <summary>
    ''' Indent and artist font settings only concern artist groups, so they are hidden while
    ''' grouping is off. Their values are kept.
    ''' </summary>
    Private Sub cbGroupArtist_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowIndent(cbGroupArtist.Checked)
        lblArtistFontSize.Visible = cbGroupArtist.Checked
        ddlArtistFontSize.Visible = cbGroupArtist.Checked
        cbArtistItalic.Visible = cbGroupArtist.Checked
    End Sub

    Private Sub ShowIndent(ByVal Show As Boolean)
        nudIndent.Visible = Show
        lblIndent.Visible = Show
        lblIndentNote.Visible = Show
        lblIndentPercent.Visible = Show
    End Sub


    '-------------------- Colors tab

    Private Sub tbGrayLevelLight_Scroll(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The track bar value is used for red, green and blue alike, so the bar shows that shade
        ' of grey. For example, 240 gives RGB 240,240,240. Color.FromArgb throws ArgumentException
        ' for a value outside 0 to 255, so the bar's range must stay within it.
        tbGrayLevelLight.BackColor = Color.FromArgb(255, tbGrayLevelLight.Value, tbGrayLevelLight.Value, tbGrayLevelLight.Value)
    End Sub
    Private Sub tbGrayLevelDark_Scroll(ByVal sender As Object, ByVal e As System.EventArgs)
        tbGrayLevelDark.BackColor = Color.FromArgb(255, tbGrayLevelDark.Value, tbGrayLevelDark.Value, tbGrayLevelDark.Value)
    End Sub

    ''' <summary>
    ''' Clicking a preview label selects its item in ddlCCitem. The text must match one of its items
    ''' exactly.
    ''' </summary>
    Private Sub lblCCLeftMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ddlCCitem.Text = "Left Message"
    End Sub

    Private Sub lblCCRightMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ddlCCitem.Text = "Right Message"
    End Sub

    Private Sub lblCCBookTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ddlCCitem.Text = "Book Title"
    End Sub

    Private Sub lblCCColumnHeaders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ddlCCitem.Text = "Column Headers"
    End Sub

    Private Sub lblCCArtistBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ddlCCitem.Text = "Artist Bar"
    End Sub

    Private Sub lblCCSongData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ddlCCitem.Text = "Song Data"
    End Sub

    Private Sub lblCCSongDataAlternate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ddlCCitem.Text = "Song Data (alternate lines)"
    End Sub

    ''' <summary>
    ''' The preview labels are where the chosen colours are kept, and this loads the selected item's
    ''' pair into the pickers. Text that matches no case leaves the pickers as they are.
    ''' </summary>
    Private Sub ddlCCitem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Select Case ddlCCitem.Text
            Case "Artist Bar"
                ucpCCForeColor.Color = lblCCArtistBar.ForeColor
                ucpCCBackColor.Color = lblCCArtistBar.BackColor
            Case "Book Title"
                ucpCCForeColor.Color = lblCCBookTitle.ForeColor
                ucpCCBackColor.Color = lblCCBookTitle.BackColor
            Case "Column Headers"
                ucpCCForeColor.Color = lblCCColumnHeaders.ForeColor
                ucpCCBackColor.Color = lblCCColumnHeaders.BackColor
            Case "Left Message"
                ucpCCForeColor.Color = lblCCLeftMessage.ForeColor
                ucpCCBackColor.Color = lblCCLeftMessage.BackColor
            Case "Right Message"
                ucpCCForeColor.Color = lblCCRightMessage.ForeColor
                ucpCCBackColor.Color = lblCCRightMessage.BackColor
            Case "Song Data"
                ucpCCForeColor.Color = lblCCSongData.ForeColor
                ucpCCBackColor.Color = lblCCSongData.BackColor
            Case "Song Data (alternate lines)"
                ucpCCForeColor.Color = lblCCSongDataAlternate.ForeColor
                ucpCCBackColor.Color = lblCCSongDataAlternate.BackColor
        End Select
    End Sub

    ''' <summary>
    ''' Writes the picker colour into the preview label of the selected item. The strings here must
    ''' match ddlCCitem's items and the other two Select Case blocks exactly, or a change is
    ''' silently dropped.
    ''' </summary>
    Private Sub ucpCCForeColor_ColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Select Case ddlCCitem.Text
            Case "Artist Bar"
                lblCCArtistBar.ForeColor = ucpCCForeColor.Color
            Case "Book Title"
                lblCCBookTitle.ForeColor = ucpCCForeColor.Color
            Case "Column Headers"
                lblCCColumnHeaders.ForeColor = ucpCCForeColor.Color
            Case "Left Message"
                lblCCLeftMessage.ForeColor = ucpCCForeColor.Color
            Case "Right Message"
                lblCCRightMessage.ForeColor = ucpCCForeColor.Color
            Case "Song Data"
                lblCCSongData.ForeColor = ucpCCForeColor.Color
            Case "Song Data (alternate lines)"
                lblCCSongDataAlternate.ForeColor = ucpCCForeColor.Color
        End Select
    End Sub

    ''' <summary>
    ''' Same mapping as the fore colour handler, applied to the back colour.
    ''' </summary>
    Private Sub ucpCCBackColor_ColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Select Case ddlCCitem.Text
            Case "Artist Bar"
                lblCCArtistBar.BackColor = ucpCCBackColor.Color
            Case "Book Title"
                lblCCBookTitle.BackColor = ucpCCBackColor.Color
            Case "Column Headers"
                lblCCColumnHeaders.BackColor = ucpCCBackColor.Color
            Case "Left Message"
                lblCCLeftMessage.BackColor = ucpCCBackColor.Color
            Case "Right Message"
                lblCCRightMessage.BackColor = ucpCCBackColor.Color
            Case "Song Data"
                lblCCSongData.BackColor = ucpCCBackColor.Color
            Case "Song Data (alternate lines)"
                lblCCSongDataAlternate.BackColor = ucpCCBackColor.Color
        End Select
    End Sub

    '-------------------- Effects tab

    Private Sub cmdRestoreDefaultEffects_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreDefaultEffects.Click
        ' Restores fonts, header and footer options, grey levels and preview colours. The restored
        ' colours reach the pickers only through the call at the end.
        ufpULtext.Text = "Arial"
        ufpURtext.Text = "Arial"
        cbShowBookType.Checked = True
        cbShowDatePrinted.Checked = True
        cbShowPageNumbers.Checked = True
        cbShowColumnHeaders.Checked = True

        cbTonerSaver.Checked = False
        gbGrayLevels.Visible = True
        ' Light and dark grey defaults. Each back colour is set right after its Value so the bar
        ' shows the restored grey.
        tbGrayLevelLight.Value = 240
        tbGrayLevelLight.BackColor = Color.FromArgb(255, tbGrayLevelLight.Value, tbGrayLevelLight.Value, tbGrayLevelLight.Value)
        tbGrayLevelDark.Value = 205
        tbGrayLevelDark.BackColor = Color.FromArgb(255, tbGrayLevelDark.Value, tbGrayLevelDark.Value, tbGrayLevelDark.Value)

        cbBWinkSaver.Checked = False
        cbBWuseHorizontalLines.Checked = True

        lblCCArtistBar.ForeColor = Color.Black
        lblCCArtistBar.BackColor = Color.LightSteelBlue
        lblCCBookTitle.ForeColor = Color.Black
        lblCCBookTitle.BackColor = Color.LightSteelBlue
        lblCCColumnHeaders.ForeColor = Color.White
        lblCCColumnHeaders.BackColor = Color.MidnightBlue
        lblCCLeftMessage.ForeColor = Color.MidnightBlue
        lblCCLeftMessage.BackColor = Color.Transparent
        lblCCRightMessage.ForeColor = Color.MidnightBlue
        lblCCRightMessage.BackColor = Color.Transparent
        lblCCSongData.ForeColor = Color.Black
        lblCCSongData.BackColor = Color.Transparent
        lblCCSongDataAlternate.ForeColor = Color.Black
        lblCCSongDataAlternate.BackColor = Color.Azure

        ' Reloads both pickers from the restored label colours for whichever item is selected.
        ' Without this the pickers would keep showing the old colours.
        ddlCCitem_SelectedIndexChanged(sender, e)

    End Sub

    '-------------------- Page tab

    Private Sub cmdRestorePageDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Numbers are assigned to Text through implicit conversion to String, which compiles only
        ' with Option Strict Off. Defaults are an 8.5 by 11 page with 0.75 margins on every side.
        txtPageSizeWidth.Text = 8.5
        txtPageSizeHeight.Text = 11
        txtPageMarginTop.Text = 0.75
        txtPageMarginBottom.Text = 0.75
        txtPageMarginLeft.Text = 0.75
        txtPageMarginRight.Text = 0.75
        cbPageFlipEvenPageMargins.Checked = False
    End Sub

#End Region

End Class
End Namespace
