Imports VB = Microsoft.VisualBasic

Namespace SongListGenerator
Partial Public Class frmGenerateBook
    Inherits System.Windows.Forms.Form

#Region " Methods "

#Region " Form Handlers "

    ''' <summary>
    ''' Restores the dialog from My.Settings. It sets the preset index first. A BookFontSize of 0 is
    ''' taken to mean no saved column, font and sort layout, and SetPreset is called instead of
    ''' reading those values. The page, header, style, gray-level and colour settings after the If
    ''' block are always restored, whichever branch ran.
    ''' </summary>
    Private Sub frmGenerateBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The saved value is used directly as an index. A value of -1 clears the selection, and
        ' any other value outside the item range makes ComboBox throw ArgumentOutOfRangeException.
        ddlPresets.SelectedIndex = My.Settings.BookPreset

        ' cmdGenerate saves the font size through Val, so blank or non-numeric text such as "abc"
        ' is stored as 0. The next load then takes the SetPreset branch again.
        If My.Settings.BookFontSize = 0 Then
            SetPreset()
        Else
            ' Load the current settings
            cbUseUniqueSongs.Checked = My.Settings.BookUseUniqueSongs
            ' The count is stored as 1 to 3 but the list is indexed from 0. A saved 3 selects
            ' index 2, and cmdGenerate adds the 1 back.
            ddlDataColumnCount.SelectedIndex = My.Settings.BookDataColumnCount - 1
            ShowVisibleDataColumns()

            ' Fields and widths round-trip as text and alignments as SelectedIndex, which mirrors
            ' how cmdGenerate stores each one.
            ddlDataColumn1Field.Text = My.Settings.BookDataColumn1Field
            ddlDataColumn1Align.SelectedIndex = My.Settings.BookDataColumn1Align
            ' Widths were stored through Val, so text typed as "12cm" comes back as "12".
            ddlDataColumn1Width.Text = My.Settings.BookDataColumn1Width
            ddlDataColumn2Field.Text = My.Settings.BookDataColumn2Field
            ddlDataColumn2Align.SelectedIndex = My.Settings.BookDataColumn2Align
            ddlDataColumn2Width.Text = My.Settings.BookDataColumn2Width
            ddlDataColumn3Field.Text = My.Settings.BookDataColumn3Field
            ddlDataColumn3Align.SelectedIndex = My.Settings.BookDataColumn3Align
            ddlDataColumn3Width.Text = My.Settings.BookDataColumn3Width

            cbVersionsLimited.Checked = My.Settings.BookVersionsLimited
            ' The limit is restored even when limiting is off. cbVersionsLimited_CheckedChanged
            ' runs at the end of Load for that control's state.
            ddlVersionsLimit.Text = My.Settings.BookVersionsLimit

            ' The count is saved as SelectedIndex + 1 but restored through Text. The round trip
            ' therefore relies on the items reading 1, 2, 3 in order, so that a saved 2 lands on
            ' the item whose text is 2.
            ddlPageColumnCount.Text = My.Settings.BookPageColumnCount
            ddlFontSize.Text = My.Settings.BookFontSize
            ' The string saved from ddlSort.Text is matched against the list entries through
            ' SelectedItem.
            ddlSort.SelectedItem = My.Settings.BookSortByField
            cbGroupArtist.Checked = My.Settings.BookUseArtistGrouping

            ' An artist size of 0, never saved or typed as non-numeric text, falls back to the
            ' main size. With BookFontSize 10 and BookArtistFontSize 0, the artist box shows 10.
            If My.Settings.BookArtistFontSize = 0 Then
                ddlArtistFontSize.Text = My.Settings.BookFontSize
            Else
                ddlArtistFontSize.Text = My.Settings.BookArtistFontSize
            End If
        End If

        ' From here on, every setting is restored on both branches, including after SetPreset.
        cbSkipDupeTitles.Checked = My.Settings.BookSkipDupeTitles
        cbArtistItalic.Checked = My.Settings.BookArtistItalics

        ' Decimals are shown with the current culture's ToString. cmdGenerate reads them back with
        ' CDec under the same culture.
        txtPageSizeWidth.Text = My.Settings.PageSizeWidth.ToString
        txtPageSizeHeight.Text = My.Settings.PageSizeHeight.ToString
        txtPageMarginTop.Text = My.Settings.PageMarginTop.ToString
        txtPageMarginBottom.Text = My.Settings.PageMarginBottom.ToString
        txtPageMarginLeft.Text = My.Settings.PageMarginLeft.ToString
        txtPageMarginRight.Text = My.Settings.PageMarginRight.ToString
        cbPageFlipEvenPageMargins.Checked = My.Settings.PageFlipEvenPageMargins
        cbShowDatePrinted.Checked = My.Settings.PageShowDatePrinted
        cbShowPageNumbers.Checked = My.Settings.PageShowPageNumbers
        txtUL.Text = My.Settings.BookHeaderTextLeft
        txtUR.Text = My.Settings.BookHeaderTextRight
        ufpULtext.Text = My.Settings.BookHeaderTextFontLeft
        ufpURtext.Text = My.Settings.BookHeaderTextFontRight
        cbShowBookType.Checked = My.Settings.PageShowBookType
        tcDisplayStyle.SelectedIndex = My.Settings.BookVisualStyle
        cbWordWrapCol1.Checked = My.Settings.WordWrapCol1
        cbWordWrapCol2.Checked = My.Settings.WordWrapCol2
        cbWordWrapCol3.Checked = My.Settings.WordWrapCol3
        ' TrackBar.Value throws ArgumentOutOfRangeException if the saved level lies outside the
        ' bar's Minimum to Maximum range.
        tbGrayLevelLight.Value = My.Settings.GrayLevelLight
        tbGrayLevelDark.Value = My.Settings.GrayLevelDark
        ' The level is used for all three colour channels at full alpha, so a level of 200 paints
        ' the bar RGB(200,200,200). Color.FromArgb throws ArgumentException for any component
        ' outside 0 to 255.
        tbGrayLevelLight.BackColor = Color.FromArgb(255, My.Settings.GrayLevelLight, My.Settings.GrayLevelLight, My.Settings.GrayLevelLight)
        tbGrayLevelDark.BackColor = Color.FromArgb(255, My.Settings.GrayLevelDark, My.Settings.GrayLevelDark, My.Settings.GrayLevelDark)
        ' NumericUpDown.Value throws ArgumentOutOfRangeException outside the control's Minimum to
        ' Maximum range.
        nudIndent.Value = My.Settings.BookDataIndent
        cbShowColumnHeaders.Checked = My.Settings.BookShowColumnHeaders
        cbTonerSaver.Checked = My.Settings.BookTonerSaver
        cbBWinkSaver.Checked = My.Settings.BookBWinkSaver
        cbBWuseHorizontalLines.Checked = My.Settings.BookBWuseHorizontalLines

        cbShowPreferredVersionsFirst.Checked = My.Settings.BookVersionsUsePreferred
        txtPreferredVersions.Text = My.Settings.BookVersionsPreferred
        cbVersionsShowQtyOnLimitExceed.Checked = My.Settings.BookVersionsShowQtyOnLimitExceed

        ' Each label holds one element's colour pair. cmdGenerate reads the colours straight back
        ' from these labels, so the labels are the only working store for colour edits.
        lblCCArtistBar.ForeColor = My.Settings.CCArtistBarForeColor
        lblCCArtistBar.BackColor = My.Settings.CCArtistBarBackColor
        lblCCBookTitle.ForeColor = My.Settings.CCBookTitleForeColor
        lblCCBookTitle.BackColor = My.Settings.CCBookTitleBackColor
        lblCCColumnHeaders.ForeColor = My.Settings.CCColumnHeadersForeColor
        lblCCColumnHeaders.BackColor = My.Settings.CCColumnHeadersBackColor
        lblCCLeftMessage.ForeColor = My.Settings.CCLeftMessageForeColor
        lblCCLeftMessage.BackColor = My.Settings.CCLeftMessageBackColor
        lblCCRightMessage.ForeColor = My.Settings.CCRightMessageForeColor
        lblCCRightMessage.BackColor = My.Settings.CCRightMessageBackColor
        lblCCSongData.ForeColor = My.Settings.CCSongDataForeColor
        lblCCSongData.BackColor = My.Settings.CCSongDataBackColor
        lblCCSongDataAlternate.ForeColor = My.Settings.CCSongDataAltForeColor
        lblCCSongDataAlternate.BackColor = My.Settings.CCSongDataAltBackColor

        ' Selected by text, so the item is chosen only if the list contains an entry reading
        ' exactly Book Title.
        ddlCCitem.Text = "Book Title"

        ' Turn all the controls on.
        cbGroupArtist_CheckedChanged(sender, e)
        ' Setting Checked or SelectedItem raises the change events only when the value differs
        ' from the current one. The handlers are therefore called directly, with Load's sender and
        ' e, so the dependent controls match the restored values either way.
        ddlSort_SelectedIndexChanged(sender, e)
        cbVersionsLimited_CheckedChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Disposing closes the dialog without assigning or saving any setting, so every edit made in
    ''' the dialog is dropped.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Dispose()

    End Sub

    ''' <summary>
    ''' Copies every control back into My.Settings, mostly mirroring the Load handler, then saves
    ''' and closes. If a conversion throws partway through, the assignments already made stay
    ''' changed in memory but Save and Dispose never run, and the dialog stays open.
    ''' </summary>
    Private Sub cmdGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenerate.Click

        ' Save Preset
        My.Settings.BookPreset = ddlPresets.SelectedIndex

        ' Save Page & Data Settings
        My.Settings.BookHeaderTextLeft = txtUL.Text
        My.Settings.BookHeaderTextRight = txtUR.Text
        ' A list index of -1 (no selection) is stored as 0.
        My.Settings.BookPageColumnCount = ddlPageColumnCount.SelectedIndex + 1
        ' Val reads the leading number and stops at the first character it can't parse, so "10pt"
        ' gives 10 and "" gives 0. A 0 here sends the next load to SetPreset.
        My.Settings.BookFontSize = Val(ddlFontSize.Text)
        My.Settings.BookSortByField = ddlSort.Text
        My.Settings.BookUseArtistGrouping = cbGroupArtist.Checked
        ' A 0 stored here makes the next load show the main font size instead.
        My.Settings.BookArtistFontSize = Val(ddlArtistFontSize.Text)
        My.Settings.BookArtistItalics = cbArtistItalic.Checked
        My.Settings.BookSkipDupeTitles = cbSkipDupeTitles.Checked

        ' Save Data Dumping settings
        My.Settings.BookUseUniqueSongs = cbUseUniqueSongs.Checked
        ' Stored 1-based so that the Load handler can subtract 1 to get the index back.
        My.Settings.BookDataColumnCount = ddlDataColumnCount.SelectedIndex + 1
        My.Settings.BookDataColumn1Field = ddlDataColumn1Field.Text
        My.Settings.BookDataColumn2Field = ddlDataColumn2Field.Text
        My.Settings.BookDataColumn3Field = ddlDataColumn3Field.Text
        My.Settings.BookDataColumn1Align = ddlDataColumn1Align.SelectedIndex
        My.Settings.BookDataColumn2Align = ddlDataColumn2Align.SelectedIndex
        My.Settings.BookDataColumn3Align = ddlDataColumn3Align.SelectedIndex
        ' Val never throws, so a non-numeric width is silently stored as 0.
        My.Settings.BookDataColumn1Width = Val(ddlDataColumn1Width.Text)
        My.Settings.BookDataColumn2Width = Val(ddlDataColumn2Width.Text)
        My.Settings.BookDataColumn3Width = Val(ddlDataColumn3Width.Text)
        My.Settings.BookVersionsLimited = cbVersionsLimited.Checked
        ' Stored even when cbVersionsLimited is unchecked.
        My.Settings.BookVersionsLimit = Val(ddlVersionsLimit.Text)
        My.Settings.BookVersionsUsePreferred = cbShowPreferredVersionsFirst.Checked
        My.Settings.BookVersionsPreferred = txtPreferredVersions.Text
        My.Settings.BookVersionsShowQtyOnLimitExceed = cbVersionsShowQtyOnLimitExceed.Checked

        ' Save Page Settings
        My.Settings.PageSizeWidth = CDec(txtPageSizeWidth.Text)
        ' Unlike Val, CDec throws InvalidCastException for empty or non-numeric text. That stops
        ' the handler before Save and Dispose.
        My.Settings.PageSizeHeight = CDec(txtPageSizeHeight.Text)
        My.Settings.PageMarginTop = CDec(txtPageMarginTop.Text)
        My.Settings.PageMarginBottom = CDec(txtPageMarginBottom.Text)
        My.Settings.PageMarginLeft = CDec(txtPageMarginLeft.Text)
        My.Settings.PageMarginRight = CDec(txtPageMarginRight.Text)
        My.Settings.PageFlipEvenPageMargins = cbPageFlipEvenPageMargins.Checked
        My.Settings.PageShowDatePrinted = cbShowDatePrinted.Checked
        My.Settings.PageShowPageNumbers = cbShowPageNumbers.Checked
        ' These save the font names as shown in the editors' text.
        My.Settings.BookHeaderTextFontLeft = ufpULtext.Text
        My.Settings.BookHeaderTextFontRight = ufpURtext.Text
        My.Settings.PageShowBookType = cbShowBookType.Checked
        ' The style is stored as the tab index, so reordering the tabs changes which style each
        ' saved number selects.
        My.Settings.BookVisualStyle = tcDisplayStyle.SelectedIndex
        My.Settings.WordWrapCol1 = cbWordWrapCol1.Checked
        My.Settings.WordWrapCol2 = cbWordWrapCol2.Checked
        My.Settings.WordWrapCol3 = cbWordWrapCol3.Checked

        ' These levels come back at load as colour channels, so they must stay within 0 to 255.
        My.Settings.GrayLevelLight = tbGrayLevelLight.Value
        My.Settings.GrayLevelDark = tbGrayLevelDark.Value
        ' NumericUpDown.Value is a Decimal.
        My.Settings.BookDataIndent = nudIndent.Value
        My.Settings.BookShowColumnHeaders = cbShowColumnHeaders.Checked
        My.Settings.BookTonerSaver = cbTonerSaver.Checked
        My.Settings.BookBWinkSaver = cbBWinkSaver.Checked
        My.Settings.BookBWuseHorizontalLines = cbBWuseHorizontalLines.Checked

        ' Save Color Scheme Settings
        My.Settings.CCArtistBarForeColor = lblCCArtistBar.ForeColor
        ' Colours come from the label properties rather than from ddlCCitem, so whatever edits
        ' reached the labels are what gets saved.
        My.Settings.CCArtistBarBackColor = lblCCArtistBar.BackColor
        My.Settings.CCBookTitleForeColor = lblCCBookTitle.ForeColor
        My.Settings.CCBookTitleBackColor = lblCCBookTitle.BackColor
        My.Settings.CCColumnHeadersForeColor = lblCCColumnHeaders.ForeColor
        My.Settings.CCColumnHeadersBackColor = lblCCColumnHeaders.BackColor
        My.Settings.CCLeftMessageForeColor = lblCCLeftMessage.ForeColor
        My.Settings.CCLeftMessageBackColor = lblCCLeftMessage.BackColor
        My.Settings.CCRightMessageForeColor = lblCCRightMessage.ForeColor
        My.Settings.CCRightMessageBackColor = lblCCRightMessage.BackColor
        My.Settings.CCSongDataForeColor = lblCCSongData.ForeColor
        My.Settings.CCSongDataBackColor = lblCCSongData.BackColor
        My.Settings.CCSongDataAltForeColor = lblCCSongDataAlternate.ForeColor
        My.Settings.CCSongDataAltBackColor = lblCCSongDataAlternate.BackColor

        ' Save all current settings
        My.Settings.Save()

        ' Close the form
        Dispose()
    End Sub

#End Region

#End Region

#Region " Declarations "

#End Region

End Class
End Namespace
