Namespace SongListGenerator
Partial Public Class frmGenerateBook
    Inherits Form

    ''' <summary>
    ''' Copies a ready-made layout into the form's controls, chosen by the position of the selected
    ''' preset in ddlPresets (0 to 11). Any other index, such as -1 when nothing is selected,
    ''' changes nothing here, but SetDataColumns still runs at the end. Because each assignment goes
    ''' through a control, some of them also raise that control's change handler, such as ddlSort's
    ''' or cbGroupArtist's. So visibility elsewhere on the form follows the preset too.
    ''' </summary>
    Private Sub SetPreset()
        ' Each case sets the same fields in the same order. Adding a preset means adding a list
        ' entry at the matching index and a case that sets every one of these fields, because
        ' fields left unset keep the previous preset's values.
        Select Case ddlPresets.SelectedIndex
            Case 0
                ' Numbers written to Text are stored in their string form, so 3 is shown as "3".
                ddlPageColumnCount.Text = 3
                ddlFontSize.Text = 9
                ddlArtistFontSize.Text = 9
                ' Sort index 0 is paired with artist grouping and index 1 with no grouping
                ' throughout these presets. Index 2 is used only by the DiscID listing in case 10.
                ddlSort.SelectedIndex = 0
                cbGroupArtist.Checked = True
                cbUseUniqueSongs.Checked = False
                ' Data column count uses index 0, 1 and 2 for one, two and three columns, as
                ' ShowVisibleDataColumns reads it.
                ddlDataColumnCount.SelectedIndex = 0
                ' Must run before the alignments below, because ShowVisibleDataColumns overwrites
                ' all three alignment choices. Called directly so the panels and alignments are
                ' reset even when the count index did not change and so raised no change event.
                ShowVisibleDataColumns()
                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0
                ' Data column widths in every preset add up to 100, for example 80 + 20 or 40 + 40
                ' + 20.
                ddlDataColumn1Width.Text = 100
                ddlVersionsLimit.Text = 1
            ' Same as case 0 except four page columns and a smaller font of 7.
            Case 1
                ddlPageColumnCount.Text = 4
                ddlFontSize.Text = 7
                ddlArtistFontSize.Text = 7
                ddlSort.SelectedIndex = 0
                cbGroupArtist.Checked = True
                cbUseUniqueSongs.Checked = False
                ddlDataColumnCount.SelectedIndex = 0
                ShowVisibleDataColumns()
                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0
                ddlDataColumn1Width.Text = 100
                ddlVersionsLimit.Text = 1
            ' Two columns sorted by sort index 1 without artist grouping, with Title and Artist
            ' sharing the width 50/50.
            Case 2
                ddlPageColumnCount.Text = 2
                ddlFontSize.Text = 8
                ddlArtistFontSize.Text = 8
                ddlSort.SelectedIndex = 1
                cbGroupArtist.Checked = False
                cbUseUniqueSongs.Checked = False
                ddlDataColumnCount.SelectedIndex = 1
                ShowVisibleDataColumns()
                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0
                ddlDataColumn1Width.Text = 50
                ddlDataColumn2Field.Text = "Artist"
                ddlDataColumn2Align.SelectedIndex = 0
                ddlDataColumn2Width.Text = 50
                ddlVersionsLimit.Text = 1
            ' Single page column with unique songs, so the second column can be Versions,
            ' right-aligned through alignment index 2, with a limit of 4.
            Case 3
                ddlPageColumnCount.Text = 1
                ddlFontSize.Text = 12
                ddlArtistFontSize.Text = 12
                ddlSort.SelectedIndex = 0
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
                ddlVersionsLimit.Text = 4
            Case 4
                ddlPageColumnCount.Text = 2
                ddlFontSize.Text = 9
                ddlArtistFontSize.Text = 9
                ddlSort.SelectedIndex = 0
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
                ddlVersionsLimit.Text = 3
            ' Unique songs is off here, so the second column is DiscID rather than Versions.
            ' SetDataColumns keeps DiscID because it only swaps DiscID for Versions when unique
            ' songs is on.
            Case 5
                ddlPageColumnCount.Text = 2
                ddlFontSize.Text = 8
                ddlArtistFontSize.Text = 8
                ddlSort.SelectedIndex = 0
                cbGroupArtist.Checked = True
                cbUseUniqueSongs.Checked = False
                ddlDataColumnCount.SelectedIndex = 1
                ShowVisibleDataColumns()
                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0
                ddlDataColumn1Width.Text = 75
                ddlDataColumn2Field.Text = "DiscID"
                ddlDataColumn2Align.SelectedIndex = 2
                ddlDataColumn2Width.Text = 25
                ddlVersionsLimit.Text = 3
            Case 6
                ddlPageColumnCount.Text = 3
                ddlFontSize.Text = 6
                ddlArtistFontSize.Text = 6
                ddlSort.SelectedIndex = 0
                cbGroupArtist.Checked = True
                cbUseUniqueSongs.Checked = True
                ddlDataColumnCount.SelectedIndex = 1
                ShowVisibleDataColumns()
                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0
                ddlDataColumn1Width.Text = 75
                ddlDataColumn2Field.Text = "Versions"
                ddlDataColumn2Align.SelectedIndex = 2
                ddlDataColumn2Width.Text = 25
                ddlVersionsLimit.Text = 3
            ' One page column, font 11, sort index 1, no grouping, unique songs, three
            ' columns Title 40 / Artist 40 / Versions 20, and a versions limit of 4.
            Case 7
                ddlPageColumnCount.Text = 1
                ddlFontSize.Text = 11
                ddlArtistFontSize.Text = 11
                ddlSort.SelectedIndex = 1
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
                ddlVersionsLimit.Text = 4
            Case 8
                ddlPageColumnCount.Text = 2
                ddlFontSize.Text = 8
                ddlArtistFontSize.Text = 8
                ddlSort.SelectedIndex = 1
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
                ddlVersionsLimit.Text = 3
            Case 9
                ddlPageColumnCount.Text = 2
                ddlFontSize.Text = 7
                ddlArtistFontSize.Text = 7
                ddlSort.SelectedIndex = 1
                cbGroupArtist.Checked = False
                cbUseUniqueSongs.Checked = False
                ddlDataColumnCount.SelectedIndex = 2
                ShowVisibleDataColumns()
                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0
                ddlDataColumn1Width.Text = 40
                ddlDataColumn2Field.Text = "Artist"
                ddlDataColumn2Align.SelectedIndex = 0
                ddlDataColumn2Width.Text = 40
                ddlDataColumn3Field.Text = "DiscID"
                ddlDataColumn3Align.SelectedIndex = 2
                ddlDataColumn3Width.Text = 20
                ddlVersionsLimit.Text = 3
            ' Seven narrow page columns of DiscID only, sorted with index 2, with one data column
            ' at full width.
            Case 10
                ddlPageColumnCount.Text = 7
                ddlFontSize.Text = 7
                ddlArtistFontSize.Text = 7
                ddlSort.SelectedIndex = 2
                cbGroupArtist.Checked = False
                cbUseUniqueSongs.Checked = False
                ddlDataColumnCount.SelectedIndex = 0
                ShowVisibleDataColumns()
                ddlDataColumn1Field.Text = "DiscID"
                ddlDataColumn1Align.SelectedIndex = 0
                ddlDataColumn1Width.Text = 100
                ddlVersionsLimit.Text = 1
            Case 11
                ddlPageColumnCount.Text = 3
                ddlFontSize.Text = 8
                ddlArtistFontSize.Text = 8
                ddlSort.SelectedIndex = 1
                cbGroupArtist.Checked = False
                cbUseUniqueSongs.Checked = False
                ddlDataColumnCount.SelectedIndex = 0
                ShowVisibleDataColumns()
                ddlDataColumn1Field.Text = "Title"
                ddlDataColumn1Align.SelectedIndex = 0
                ddlDataColumn1Width.Text = 100
                ddlVersionsLimit.Text = 1
        End Select
        ' Rebuilds the three field lists to match the unique-songs setting the preset just chose,
        ' keeping each column's field text. It runs even when unique songs did not change and so
        ' raised no CheckedChanged.
        SetDataColumns()
    End Sub

    ''' <summary>
    ''' Each column's field list holds either Versions or DiscID, never both. Artist and Title are
    ''' always offered.
    ''' </summary>
    Private Sub SetDataColumns()
        'This method will set the datacolumns to appropriate options as read from the version checkbox
        Dim strDataColumnChoice1 As String
        Dim strDataColumnChoice2 As String
        Dim strDataColumnChoice3 As String

        'store values
        strDataColumnChoice1 = ddlDataColumn1Field.Text
        strDataColumnChoice2 = ddlDataColumn2Field.Text
        strDataColumnChoice3 = ddlDataColumn3Field.Text
        ' The current field texts are saved first because the lists are cleared and refilled
        ' below, and the saved texts are put back afterwards.
        If cbUseUniqueSongs.Checked = True Then
            ' With unique songs on, the third choice in every list is Versions.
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
            ' A column that showed DiscID becomes Versions, so that after switching, a field is
            ' still chosen in that column's position. Example: Title / DiscID becomes Title /
            ' Versions.
            If strDataColumnChoice1 = "DiscID" Then
                strDataColumnChoice1 = "Versions"
            End If
            If strDataColumnChoice2 = "DiscID" Then
                strDataColumnChoice2 = "Versions"
            End If
            If strDataColumnChoice3 = "DiscID" Then
                strDataColumnChoice3 = "Versions"
            End If
        Else
            ' With unique songs off, the third choice in every list is DiscID.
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
            ' The reverse mapping: a column showing Versions becomes DiscID, so toggling the
            ' checkbox twice returns the original choices.
            If strDataColumnChoice1 = "Versions" Then
                strDataColumnChoice1 = "DiscID"
            End If
            If strDataColumnChoice2 = "Versions" Then
                strDataColumnChoice2 = "DiscID"
            End If
            If strDataColumnChoice3 = "Versions" Then
                strDataColumnChoice3 = "DiscID"
            End If
        End If
        'restore values
        ddlDataColumn1Field.Text = strDataColumnChoice1
        ' All three columns are restored, including hidden ones, so a column that is shown later
        ' keeps its field.
        ddlDataColumn2Field.Text = strDataColumnChoice2
        ddlDataColumn3Field.Text = strDataColumnChoice3
    End Sub

    ''' <summary>
    ''' The preferred-versions button and text box only have meaning while this option is checked.
    ''' </summary>
    Private Sub cbShowPreferredVersionsFirst_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShowPreferredVersionsFirst.CheckedChanged
        'These need to be shown when cbShowPreferredVersionsFirst is turned on, but hidden when it is turned off
        cmdSelectPreferredVersions.Visible = cbShowPreferredVersionsFirst.Checked
        txtPreferredVersions.Visible = cbShowPreferredVersionsFirst.Checked
    End Sub

    ''' <summary>
    ''' The show-quantity option only applies when versions are limited, so it is disabled rather
    ''' than hidden when the limit is off.
    ''' </summary>
    Private Sub cbVersionsLimited_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVersionsLimited.CheckedChanged
        'This one needs to be set to enabled when cbVersionsLimited is turned on, but disabled when cbVersionsLimited is turned off
        cbVersionsShowQtyOnLimitExceed.Enabled = cbVersionsLimited.Checked
    End Sub

    ''' <summary>
    ''' The current list is passed as the default answer, so the user edits the existing entry
    ''' instead of retyping it.
    ''' </summary>
    Private Sub cmdSelectPreferredVersions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectPreferredVersions.Click
        'This button asks for the preferred versions as text separated by spaces
        Dim tempString As String
        tempString = InputBox("Enter the 2 digit versions separated by spaces.  The order you choose will be preserved as the order to place them.", "Select Preferred Versions", txtPreferredVersions.Text)
        ' An empty reply, which InputBox also returns when Cancel is pressed, leaves the existing
        ' list untouched. As a result, this dialog cannot clear the list.
        If tempString = "" Then
            Exit Sub
        Else
            txtPreferredVersions.Text = tempString
        End If

    End Sub

    ''' <summary>
    ''' Choosing a preset overwrites the layout settings at once. Nothing asks before the user's own
    ''' changes are replaced.
    ''' </summary>
    Private Sub ddlPresets_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlPresets.SelectedIndexChanged
        SetPreset()
    End Sub

    ''' <summary>
    ''' Shows only the options that apply to the chosen sort. The cases match on the visible text
    ''' "Artist", "Title" or "DiscID", so any other text leaves visibility as it was.
    ''' </summary>
    Private Sub ddlSort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlSort.SelectedIndexChanged
        Select Case ddlSort.Text
            Case "Artist"
                cbGroupArtist.Visible = True
                cbSkipDupeTitles.Visible = False
                cbUseUniqueSongs.Visible = True
                ' Title and DiscID sorts hide the artist font controls. Returning to Artist
                ' re-applies the group checkbox's current state to them, and to the indent
                ' controls, through its own handler.
                cbGroupArtist_CheckedChanged(sender, e)
            Case "Title"
                cbGroupArtist.Visible = False
                cbSkipDupeTitles.Visible = True
                cbUseUniqueSongs.Visible = True
                lblArtistFontSize.Visible = False
                ddlArtistFontSize.Visible = False
                cbArtistItalic.Visible = False
            ' Sorting by DiscID hides the unique-songs option as well, but its checked state is
            ' not changed here.
            Case "DiscID"
                cbGroupArtist.Visible = False
                cbSkipDupeTitles.Visible = False
                cbUseUniqueSongs.Visible = False
                lblArtistFontSize.Visible = False
                ddlArtistFontSize.Visible = False
                cbArtistItalic.Visible = False
        End Select

    End Sub

    ''' <summary>
    ''' The lists are rebuilt before the versions group is shown, so the DiscID-to-Versions mapping
    ''' is already applied when the group appears.
    ''' </summary>
    Private Sub cbUseUniqueSongs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUseUniqueSongs.CheckedChanged
        SetDataColumns()
        gbVersions.Visible = cbUseUniqueSongs.Checked
    End Sub

    ''' <summary>
    ''' Keeps the visible data-column panels in step with the count the user picks.
    ''' </summary>
    Private Sub ddlDataColumnCount_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlDataColumnCount.SelectedIndexChanged
        ShowVisibleDataColumns()
    End Sub

    ''' <summary>
    ''' Shows panels 1 to N for count index N-1 and resets all three alignment choices. Any
    ''' alignment the user chose earlier is lost whenever this runs.
    ''' </summary>
    Private Sub ShowVisibleDataColumns()
        Select Case ddlDataColumnCount.SelectedIndex
            Case 0
                panelDC1.Visible = True
                panelDC2.Visible = False
                panelDC3.Visible = False
                ' One column: every alignment returns to index 0.
                ddlDataColumn1Align.SelectedIndex = 0
                ddlDataColumn2Align.SelectedIndex = 0
                ddlDataColumn3Align.SelectedIndex = 0
            Case 1
                panelDC1.Visible = True
                panelDC2.Visible = True
                panelDC3.Visible = False
                ddlDataColumn1Align.SelectedIndex = 0
                ' With two columns, the second is set to alignment index 2, which the presets use
                ' for the Versions and DiscID columns. The unused third column is reset to 0.
                ddlDataColumn2Align.SelectedIndex = 2
                ddlDataColumn3Align.SelectedIndex = 0
            Case 2
                panelDC1.Visible = True
                panelDC2.Visible = True
                panelDC3.Visible = True
                ddlDataColumn1Align.SelectedIndex = 0
                ddlDataColumn2Align.SelectedIndex = 0
                ' With three columns, only the last column gets index 2.
                ddlDataColumn3Align.SelectedIndex = 2
        End Select

    End Sub

    ''' <summary>
    ''' Artist font size, italic and the indent settings only matter when songs are grouped under
    ''' artists, so all of them follow this checkbox.
    ''' </summary>
    Private Sub cbGroupArtist_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGroupArtist.CheckedChanged
        ShowIndent(cbGroupArtist.Checked)
        lblArtistFontSize.Visible = cbGroupArtist.Checked
        ddlArtistFontSize.Visible = cbGroupArtist.Checked
        cbArtistItalic.Visible = cbGroupArtist.Checked
    End Sub

    ''' <summary>
    ''' Shows or hides the indent value together with its three labels as one unit.
    ''' </summary>
    Private Sub ShowIndent(ByVal Show As Boolean)
        nudIndent.Visible = Show
        lblIndent.Visible = Show
        lblIndentNote.Visible = Show
        lblIndentPercent.Visible = Show
    End Sub

    ''' <summary>
    ''' The slider's own background previews the gray it selects, using the same value for red,
    ''' green and blue. For example, 240 gives RGB(240, 240, 240).
    ''' </summary>
    Private Sub tbGrayLevelLight_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbGrayLevelLight.Scroll
        ' Color.FromArgb throws for a component outside 0 to 255, so the track bar's range must
        ' stay within it.
        tbGrayLevelLight.BackColor = Color.FromArgb(255, tbGrayLevelLight.Value, tbGrayLevelLight.Value, tbGrayLevelLight.Value)
    End Sub

    Private Sub tbGrayLevelDark_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbGrayLevelDark.Scroll
        tbGrayLevelDark.BackColor = Color.FromArgb(255, tbGrayLevelDark.Value, tbGrayLevelDark.Value, tbGrayLevelDark.Value)
    End Sub

    ''' <summary>
    ''' Clicking a preview label selects its entry in ddlCCitem by text. If that changes the
    ''' selection, the pickers are loaded through ddlCCitem_SelectedIndexChanged. These strings must
    ''' match the item texts exactly, since the handlers below compare against the same strings.
    ''' </summary>
    Private Sub lblCCLeftMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCCLeftMessage.Click
        ddlCCitem.Text = "Left Message"
    End Sub

    Private Sub lblCCRightMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCCRightMessage.Click
        ddlCCitem.Text = "Right Message"
    End Sub

    Private Sub lblCCBookTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCCBookTitle.Click
        ddlCCitem.Text = "Book Title"
    End Sub

    Private Sub lblCCColumnHeaders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCCColumnHeaders.Click
        ddlCCitem.Text = "Column Headers"
    End Sub

    Private Sub lblCCArtistBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCCArtistBar.Click
        ddlCCitem.Text = "Artist Bar"
    End Sub
    Private Sub lblCCSongData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCCSongData.Click
        ddlCCitem.Text = "Song Data"
    End Sub
    Private Sub lblCCSongDataAlternate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCCSongDataAlternate.Click
        ddlCCitem.Text = "Song Data (alternate lines)"
    End Sub
    ''' <summary>
    ''' Loads the selected element's current colours into the two pickers. The preview labels
    ''' themselves hold the colour scheme, so they are both the preview and the stored values.
    ''' </summary>
    Private Sub ddlCCitem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlCCitem.SelectedIndexChanged

        Select Case ddlCCitem.Text
            Case "Artist Bar"
                ' If setting a picker's colour raises its ColorChanged handler, that handler
                ' writes the same colour back to the same label, so the round trip changes
                ' nothing.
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
    ''' Applies the fore colour picker to whichever preview label ddlCCitem currently names. Text
    ''' that matches no case, such as an empty selection, discards the change.
    ''' </summary>
    Private Sub ucpCCForeColor_ColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ucpCCForeColor.ColorChanged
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
    ''' Same routing as the fore colour handler, but for background colours. Transparent backgrounds
    ''' from the defaults can be replaced here.
    ''' </summary>
    Private Sub ucpCCBackColor_ColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ucpCCBackColor.ColorChanged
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


    ''' <summary>
    ''' Resets the effects page: header and footer fonts, header and footer items, toner and ink
    ''' options, gray levels, and the colour scheme stored in the preview labels.
    ''' </summary>
    Private Sub cmdRestoreDefaultEffects_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreDefaultEffects.Click
        ufpULtext.Text = "Arial"
        ufpURtext.Text = "Arial"
        cbShowBookType.Checked = True
        cbShowDatePrinted.Checked = True
        cbShowPageNumbers.Checked = True
        cbShowColumnHeaders.Checked = True

        cbTonerSaver.Checked = False

        gbGrayLevels.Visible = True
        ' Setting Value in code does not raise the Scroll event, so the slider's preview colour is
        ' set explicitly on the next line. Light is 240 and dark is 205, the same formula the
        ' Scroll handlers use.
        tbGrayLevelLight.Value = 240
        tbGrayLevelLight.BackColor = Color.FromArgb(255, tbGrayLevelLight.Value, tbGrayLevelLight.Value, tbGrayLevelLight.Value)
        tbGrayLevelDark.Value = 205
        tbGrayLevelDark.BackColor = Color.FromArgb(255, tbGrayLevelDark.Value, tbGrayLevelDark.Value, tbGrayLevelDark.Value)

        cbBWinkSaver.Checked = False
        cbBWuseHorizontalLines.Checked = True

        ' These label colours are the default colour scheme, because the labels are where the
        ' chosen colours are kept.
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

        ' Reloads the pickers from the restored label colours for the element currently selected
        ' in ddlCCitem. The handler ignores the sender and event arguments it is passed.
        ddlCCitem_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Restores an 8.5 by 11 page with equal margins of 0.75 on all four sides, and turns off
    ''' even-page margin flipping.
    ''' </summary>
    Private Sub cmdRestorePageDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestorePageDefaults.Click
        ' Numbers assigned to these text boxes are stored as their string form, for example "8.5".
        txtPageSizeWidth.Text = 8.5
        txtPageSizeHeight.Text = 11
        txtPageMarginTop.Text = 0.75
        txtPageMarginBottom.Text = 0.75
        txtPageMarginLeft.Text = 0.75
        txtPageMarginRight.Text = 0.75
        cbPageFlipEvenPageMargins.Checked = False
    End Sub

End Class
End Namespace
