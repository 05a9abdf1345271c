Namespace SongListGenerator
Partial Class frmGenerateBook
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdGenerate As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbUseUniqueSongs As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbGroupArtist As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ddlDataColumn1Field As System.Windows.Forms.ComboBox
    Friend WithEvents ddlDataColumn1Align As System.Windows.Forms.ComboBox
    Friend WithEvents ddlDataColumn1Width As System.Windows.Forms.ComboBox
    Friend WithEvents ddlDataColumnCount As System.Windows.Forms.ComboBox
    Friend WithEvents ddlDataColumn2Width As System.Windows.Forms.ComboBox
    Friend WithEvents ddlDataColumn2Align As System.Windows.Forms.ComboBox
    Friend WithEvents ddlDataColumn2Field As System.Windows.Forms.ComboBox
    Friend WithEvents ddlDataColumn3Width As System.Windows.Forms.ComboBox
    Friend WithEvents ddlDataColumn3Align As System.Windows.Forms.ComboBox
    Friend WithEvents ddlDataColumn3Field As System.Windows.Forms.ComboBox
    Friend WithEvents ddlFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents ddlPageColumnCount As System.Windows.Forms.ComboBox
    Friend WithEvents ddlSort As System.Windows.Forms.ComboBox
    Friend WithEvents gbVersions As System.Windows.Forms.GroupBox
    Friend WithEvents cbVersionsShowQtyOnLimitExceed As System.Windows.Forms.CheckBox
    Friend WithEvents ddlVersionsLimit As System.Windows.Forms.ComboBox
    Friend WithEvents panelDC3 As System.Windows.Forms.Panel
    Friend WithEvents panelDC2 As System.Windows.Forms.Panel
    Friend WithEvents panelDC1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ddlPresets As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tpLayout As System.Windows.Forms.TabPage
    Friend WithEvents tpPage As System.Windows.Forms.TabPage
    Friend WithEvents tpEffects As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPageSizeHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtPageSizeWidth As System.Windows.Forms.TextBox
    Friend WithEvents txtPageMarginLeft As System.Windows.Forms.TextBox
    Friend WithEvents txtPageMarginTop As System.Windows.Forms.TextBox
    Friend WithEvents txtPageMarginBottom As System.Windows.Forms.TextBox
    Friend WithEvents txtPageMarginRight As System.Windows.Forms.TextBox
    Friend WithEvents cmdRestorePageDefaults As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cbPageFlipEvenPageMargins As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtUR As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtUL As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ufpULtext As Infragistics.Win.UltraWinEditors.UltraFontNameEditor
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ufpURtext As Infragistics.Win.UltraWinEditors.UltraFontNameEditor
    Friend WithEvents cbShowPageNumbers As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowDatePrinted As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowBookType As System.Windows.Forms.CheckBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents tpPageTop As System.Windows.Forms.TabPage
    Friend WithEvents tpDisplayStyle As System.Windows.Forms.TabPage
    Friend WithEvents tpPageBottom As System.Windows.Forms.TabPage
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cbWordWrapCol1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbWordWrapCol2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbWordWrapCol3 As System.Windows.Forms.CheckBox
    Friend WithEvents gbGrayLevels As System.Windows.Forms.GroupBox
    Friend WithEvents tbGrayLevelLight As System.Windows.Forms.TrackBar
    Friend WithEvents tbGrayLevelDark As System.Windows.Forms.TrackBar
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents nudIndent As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblIndent As System.Windows.Forms.Label
    Friend WithEvents lblIndentPercent As System.Windows.Forms.Label
    Friend WithEvents lblIndentNote As System.Windows.Forms.Label
    Friend WithEvents cbShowColumnHeaders As System.Windows.Forms.CheckBox
    Friend WithEvents cbTonerSaver As System.Windows.Forms.CheckBox
    Friend WithEvents tcDisplayStyle As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ucpCCForeColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents cbBWinkSaver As System.Windows.Forms.CheckBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cbBWuseHorizontalLines As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowPreferredVersionsFirst As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSelectPreferredVersions As System.Windows.Forms.Button
    Friend WithEvents txtPreferredVersions As System.Windows.Forms.TextBox
    Friend WithEvents cbVersionsLimited As System.Windows.Forms.CheckBox
    Friend WithEvents ddlArtistFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents lblArtistFontSize As System.Windows.Forms.Label
    Friend WithEvents cbArtistItalic As System.Windows.Forms.CheckBox
    Friend WithEvents ucpCCBackColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents ddlCCitem As System.Windows.Forms.ComboBox
    Friend WithEvents panelCustomColorPreview As System.Windows.Forms.Panel
    Friend WithEvents lblCCLeftMessage As System.Windows.Forms.Label
    Friend WithEvents lblCCBookTitle As System.Windows.Forms.Label
    Friend WithEvents lblCCRightMessage As System.Windows.Forms.Label
    Friend WithEvents lblCCColumnHeaders As System.Windows.Forms.Label
    Friend WithEvents lblCCSongData As System.Windows.Forms.Label
    Friend WithEvents lblCCArtistBar As System.Windows.Forms.Label
    Friend WithEvents lblCCSongDataAlternate As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents cbSkipDupeTitles As System.Windows.Forms.CheckBox
    Friend WithEvents cmdRestoreDefaultEffects As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
End Namespace
