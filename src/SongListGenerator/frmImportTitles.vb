' Sets up an import of titles from a folder. On load, the controls are filled from the saved
' import settings. The filter inputs switch on and off as their options change. On OK, the form
' checks the choices, writes every control back to the same settings, saves them and closes with
' an OK result. The settings are the only state shared between loading and confirming, so each
' setting read on load must also be written on OK, or edits to it will never persist.
Namespace SongListGenerator
Public Class frmImportTitles
    Inherits System.Windows.Forms.Form

    Private Sub frmImportTitles_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' An unlicensed user cannot change the clear-list option, but its saved value is still
        ' shown and written back on OK.
        If Licensed = False Then
            Me.cbClearCurrentList.Enabled = False
        End If
        Me.lblPath.Text = My.Settings.ImportPath
        Me.cbSubFolders.Checked = My.Settings.ImportSubFolders
        Me.ddlType.SelectedIndex = My.Settings.ImportTitleFormat
        Me.rbAll.Checked = My.Settings.ImportAll
        Me.rbFilter.Checked = My.Settings.ImportFilter
        ' The filter field and text start enabled only if the filter option was saved as on; the
        ' CheckedChanged handlers keep them in step after that.
        Me.cboField.Enabled = My.Settings.ImportFilter
        Me.txtFilterText.Enabled = My.Settings.ImportFilter
        Me.txtFilterText.Text = My.Settings.ImportFilterSearchText
        Me.cboField.SelectedItem = My.Settings.ImportFilterSearchField
        Me.rbDateFilter.Checked = My.Settings.ImportDateCheck
        Me.dtpDate.Value = My.Settings.ImportDateCheckMinDate
        Me.cbAutoConvertUnderscores.Checked = My.Settings.ImportAutoConvertUnderscores
        Me.cbAutoCapitalize.Checked = My.Settings.ImportAutoCapitalize
        Me.cbClearCurrentList.Checked = My.Settings.ImportClearCurrentList

        Me.cbExcludeFilter.Checked = My.Settings.ImportExcludeFilter
        Me.txtExcludeFilterText.Text = My.Settings.ImportExcludeFilterText
        Me.txtExcludeFilterText.Enabled = My.Settings.ImportExcludeFilter
    End Sub

    Private Sub rbFilter_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbFilter.CheckedChanged
        ' Disabling the inputs keeps their text, and that text is still saved on OK. Focus moves
        ' to the text box so the user can type at once.
        If Me.rbFilter.Checked Then
            Me.txtFilterText.Enabled = True
            Me.cboField.Enabled = True
            Me.txtFilterText.Focus()
        Else
            Me.txtFilterText.Enabled = False
            Me.cboField.Enabled = False
        End If
    End Sub

    Private Sub rbDateFilter_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbDateFilter.CheckedChanged
        If Me.rbDateFilter.Checked Then
            Me.dtpDate.Enabled = True
            Me.dtpDate.Focus()
        Else
            Me.dtpDate.Enabled = False
        End If
    End Sub

    Private Sub cbExcludeFilter_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbExcludeFilter.CheckedChanged
        If Me.cbExcludeFilter.Checked Then
            Me.txtExcludeFilterText.Enabled = True
            Me.txtExcludeFilterText.Focus()
        Else
            Me.txtExcludeFilterText.Enabled = False
        End If
    End Sub


    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        ' Trimming comes first, so exclude text made only of spaces counts as empty in the check
        ' below, and no outer spaces are saved.
        txtExcludeFilterText.Text = Trim(txtExcludeFilterText.Text)
        txtFilterText.Text = Trim(txtFilterText.Text)
        If Me.lblPath.Text = "" Then
            MsgBox("You must first select a folder.", MsgBoxStyle.Critical, "Human Error")
        ElseIf Len(Me.lblPath.Text) <= 3 Then
            MsgBox("You must select a folder and not the root of a drive.", MsgBoxStyle.Critical, "Human Error")
        ElseIf Me.cbExcludeFilter.Checked = True And Me.txtExcludeFilterText.Text = "" Then
            MsgBox("Exclude filter checked but no search word entered", MsgBoxStyle.Critical, "Human Error")
        ElseIf System.IO.Directory.Exists(Me.lblPath.Text) = False Then
            MsgBox("Chosen import path does not exist.  Select again.", MsgBoxStyle.Critical, "Human Error")
        Else
            ' Settings are written only after every check has passed. Save makes them persist for
            ' the next load.
            My.Settings.ImportPath = Me.lblPath.Text
            My.Settings.ImportSubFolders = Me.cbSubFolders.Checked
            My.Settings.ImportTitleFormat = Me.ddlType.SelectedIndex
            My.Settings.ImportAll = Me.rbAll.Checked
            My.Settings.ImportFilter = Me.rbFilter.Checked
            My.Settings.ImportFilterSearchText = Me.txtFilterText.Text
            My.Settings.ImportFilterSearchField = CStr(Me.cboField.SelectedItem)
            My.Settings.ImportDateCheck = Me.rbDateFilter.Checked
            My.Settings.ImportDateCheckMinDate = Me.dtpDate.Value
            My.Settings.ImportAutoConvertUnderscores = Me.cbAutoConvertUnderscores.Checked
            My.Settings.ImportAutoCapitalize = Me.cbAutoCapitalize.Checked
            My.Settings.ImportClearCurrentList = Me.cbClearCurrentList.Checked

            My.Settings.ImportExcludeFilter = Me.cbExcludeFilter.Checked
            My.Settings.ImportExcludeFilterText = Me.txtExcludeFilterText.Text
            My.Settings.Save()

            ' The caller gets an OK result only when the choices were valid and saved.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Dispose()
        End If
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBrowse.Click
        ' The dialog opens at the last confirmed path, not at a folder picked here but not yet
        ' confirmed.
        Me.FolderBrowserDialog1.SelectedPath = My.Settings.ImportPath
        ' Cancel keeps the folder already chosen.
        If Me.FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' An empty selection leaves the current path unchanged.
        If Me.FolderBrowserDialog1.SelectedPath = "" Then Exit Sub
        Me.lblPath.Text = Me.FolderBrowserDialog1.SelectedPath

    End Sub

End Class
End Namespace
