Namespace SongListGenerator
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMAIN
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents SaveFileDialog1 As Windows.Forms.SaveFileDialog
    Friend WithEvents ExcelExporter As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMAIN))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ExcelExporter = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
        Me.SaveFileDialogExcel = New System.Windows.Forms.SaveFileDialog
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.menuSongs = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdImport = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.menuOpenSLG = New System.Windows.Forms.ToolStripMenuItem
        Me.menuSaveSLG = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.cmdExportExcel = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdExportCSV = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.menuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.lblTotal = New System.Windows.Forms.ToolStripLabel
        Me.cmdSep2 = New System.Windows.Forms.ToolStripSeparator
        Me.menuSort = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdSortATD = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdSortTAD = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdSortD = New System.Windows.Forms.ToolStripMenuItem
        Me.cmAddSong = New System.Windows.Forms.ToolStripButton
        Me.cmRemoveFilter = New System.Windows.Forms.ToolStripButton
        Me.cmDeleteSongs = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.cmdShowVersions = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.cmdGenerate = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.cmdHelp = New System.Windows.Forms.ToolStripButton
        Me.cmdAbout = New System.Windows.Forms.ToolStripButton
        Me.cmdActivate = New System.Windows.Forms.ToolStripButton
        Me.panelProgress = New System.Windows.Forms.Panel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.lbl2 = New System.Windows.Forms.Label
        Me.lblMessage = New System.Windows.Forms.Label
        Me.cmdCancelProgress = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.SaveFileDialogCSV = New System.Windows.Forms.SaveFileDialog
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog
        Me.ofdSLG = New System.Windows.Forms.OpenFileDialog
        Me.sfdSLG = New System.Windows.Forms.SaveFileDialog
        Me.ugTitles = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ToolStrip1.SuspendLayout()
        Me.panelProgress.SuspendLayout()
        CType(Me.ugTitles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "pdf"
        Me.SaveFileDialog1.FileName = "Song List"
        Me.SaveFileDialog1.Filter = "Adobe PDF|*.*"
        Me.SaveFileDialog1.InitialDirectory = "Desktop"
        Me.SaveFileDialog1.RestoreDirectory = True
        Me.SaveFileDialog1.Title = "Export Adobe Acrobat® File"
        '
        'ExcelExporter
        '
        Me.ExcelExporter.FileLimitBehaviour = Infragistics.Win.UltraWinGrid.ExcelExport.FileLimitBehaviour.TruncateData
        '
        'SaveFileDialogExcel
        '
        Me.SaveFileDialogExcel.DefaultExt = "xls"
        Me.SaveFileDialogExcel.FileName = "Song List"
        Me.SaveFileDialogExcel.Filter = "Excel Files|*.xls|All Files|*.*"
        Me.SaveFileDialogExcel.Title = "Export to Excel Spreadsheet"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.CanOverflow = False
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuSongs, Me.lblTotal, Me.cmdSep2, Me.menuSort, Me.cmAddSong, Me.cmRemoveFilter, Me.cmDeleteSongs, Me.ToolStripSeparator2, Me.cmdShowVersions, Me.ToolStripSeparator1, Me.cmdGenerate, Me.ToolStripSeparator3, Me.cmdHelp, Me.cmdAbout, Me.cmdActivate})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(725, 25)
        Me.ToolStrip1.TabIndex = 5
        '
        'menuSongs
        '
        Me.menuSongs.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdImport, Me.ToolStripSeparator10, Me.menuOpenSLG, Me.menuSaveSLG, Me.ToolStripSeparator4, Me.cmdExportExcel, Me.cmdExportCSV, Me.ToolStripSeparator5, Me.menuExit})
        Me.menuSongs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.menuSongs.Image = CType(resources.GetObject("menuSongs.Image"), System.Drawing.Image)
        Me.menuSongs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuSongs.Name = "menuSongs"
        Me.menuSongs.Size = New System.Drawing.Size(67, 25)
        Me.menuSongs.Text = "Songs"
        Me.menuSongs.ToolTipText = "Songs Menu"
        '
        'cmdImport
        '
        Me.cmdImport.Image = CType(resources.GetObject("cmdImport.Image"), System.Drawing.Image)
        Me.cmdImport.ImageTransparentColor = System.Drawing.Color.Black
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(147, 22)
        Me.cmdImport.Text = "Import"
        Me.cmdImport.ToolTipText = "Import Songs"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(144, 6)
        '
        'menuOpenSLG
        '
        Me.menuOpenSLG.Image = CType(resources.GetObject("menuOpenSLG.Image"), System.Drawing.Image)
        Me.menuOpenSLG.Name = "menuOpenSLG"
        Me.menuOpenSLG.Size = New System.Drawing.Size(147, 22)
        Me.menuOpenSLG.Text = "Open SLG File"
        '
        'menuSaveSLG
        '
        Me.menuSaveSLG.Image = CType(resources.GetObject("menuSaveSLG.Image"), System.Drawing.Image)
        Me.menuSaveSLG.Name = "menuSaveSLG"
        Me.menuSaveSLG.Size = New System.Drawing.Size(147, 22)
        Me.menuSaveSLG.Text = "Save SLG File"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(144, 6)
        '
        'cmdExportExcel
        '
        Me.cmdExportExcel.Enabled = False
        Me.cmdExportExcel.Image = CType(resources.GetObject("cmdExportExcel.Image"), System.Drawing.Image)
        Me.cmdExportExcel.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.cmdExportExcel.Name = "cmdExportExcel"
        Me.cmdExportExcel.Size = New System.Drawing.Size(147, 22)
        Me.cmdExportExcel.Text = "Export Excel®"
        Me.cmdExportExcel.ToolTipText = "Export data to Excel® spreadsheet"
        '
        'cmdExportCSV
        '
        Me.cmdExportCSV.Enabled = False
        Me.cmdExportCSV.Image = CType(resources.GetObject("cmdExportCSV.Image"), System.Drawing.Image)
        Me.cmdExportCSV.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdExportCSV.Name = "cmdExportCSV"
        Me.cmdExportCSV.Size = New System.Drawing.Size(147, 22)
        Me.cmdExportCSV.Text = "Export CSV"
        Me.cmdExportCSV.ToolTipText = "Export data to CSV (Comma Separated Values) text file"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(144, 6)
        '
        'menuExit
        '
        Me.menuExit.Name = "menuExit"
        Me.menuExit.Size = New System.Drawing.Size(147, 22)
        Me.menuExit.Text = "E&xit"
        Me.menuExit.ToolTipText = "Closes any open library and exits the program"
        '
        'lblTotal
        '
        Me.lblTotal.ForeColor = System.Drawing.Color.DimGray
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(13, 22)
        Me.lblTotal.Text = "0"
        Me.lblTotal.ToolTipText = "Total Number of Songs"
        '
        'cmdSep2
        '
        Me.cmdSep2.Name = "cmdSep2"
        Me.cmdSep2.Size = New System.Drawing.Size(6, 25)
        '
        'menuSort
        '
        Me.menuSort.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.menuSort.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdSortATD, Me.cmdSortTAD, Me.cmdSortD})
        Me.menuSort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.menuSort.Image = CType(resources.GetObject("menuSort.Image"), System.Drawing.Image)
        Me.menuSort.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuSort.Name = "menuSort"
        Me.menuSort.Size = New System.Drawing.Size(28, 25)
        Me.menuSort.Text = "Sort"
        Me.menuSort.ToolTipText = "Sort"
        '
        'cmdSortATD
        '
        Me.cmdSortATD.Image = CType(resources.GetObject("cmdSortATD.Image"), System.Drawing.Image)
        Me.cmdSortATD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSortATD.Name = "cmdSortATD"
        Me.cmdSortATD.Size = New System.Drawing.Size(272, 22)
        Me.cmdSortATD.Text = "Sort by Artist  (then Title, then DiscID)"
        '
        'cmdSortTAD
        '
        Me.cmdSortTAD.Image = CType(resources.GetObject("cmdSortTAD.Image"), System.Drawing.Image)
        Me.cmdSortTAD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSortTAD.Name = "cmdSortTAD"
        Me.cmdSortTAD.Size = New System.Drawing.Size(272, 22)
        Me.cmdSortTAD.Text = "Sort by Title  (then Artist, then DiscID)"
        '
        'cmdSortD
        '
        Me.cmdSortD.Image = CType(resources.GetObject("cmdSortD.Image"), System.Drawing.Image)
        Me.cmdSortD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSortD.Name = "cmdSortD"
        Me.cmdSortD.Size = New System.Drawing.Size(272, 22)
        Me.cmdSortD.Text = "Sort by DiscID"
        '
        'cmAddSong
        '
        Me.cmAddSong.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmAddSong.Image = CType(resources.GetObject("cmAddSong.Image"), System.Drawing.Image)
        Me.cmAddSong.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmAddSong.Name = "cmAddSong"
        Me.cmAddSong.Size = New System.Drawing.Size(23, 22)
        Me.cmAddSong.Text = "Add Song(s)"
        Me.cmAddSong.ToolTipText = "Manually Add Song(s)"
        '
        'cmRemoveFilter
        '
        Me.cmRemoveFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmRemoveFilter.Enabled = False
        Me.cmRemoveFilter.Image = CType(resources.GetObject("cmRemoveFilter.Image"), System.Drawing.Image)
        Me.cmRemoveFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmRemoveFilter.Name = "cmRemoveFilter"
        Me.cmRemoveFilter.Size = New System.Drawing.Size(23, 22)
        Me.cmRemoveFilter.ToolTipText = "Song Removal Filter"
        '
        'cmDeleteSongs
        '
        Me.cmDeleteSongs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmDeleteSongs.Enabled = False
        Me.cmDeleteSongs.Image = CType(resources.GetObject("cmDeleteSongs.Image"), System.Drawing.Image)
        Me.cmDeleteSongs.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.cmDeleteSongs.Name = "cmDeleteSongs"
        Me.cmDeleteSongs.Size = New System.Drawing.Size(23, 22)
        Me.cmDeleteSongs.Text = "Delete Selected Song(s)"
        Me.cmDeleteSongs.ToolTipText = "Delete Selected Song(s)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'cmdShowVersions
        '
        Me.cmdShowVersions.AutoToolTip = False
        Me.cmdShowVersions.Image = CType(resources.GetObject("cmdShowVersions.Image"), System.Drawing.Image)
        Me.cmdShowVersions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdShowVersions.Name = "cmdShowVersions"
        Me.cmdShowVersions.Size = New System.Drawing.Size(23, 22)
        Me.cmdShowVersions.ToolTipText = "Toggles between showing versions (when on) and individual DiscIDs (when off)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdGenerate
        '
        Me.cmdGenerate.Enabled = False
        Me.cmdGenerate.Image = CType(resources.GetObject("cmdGenerate.Image"), System.Drawing.Image)
        Me.cmdGenerate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdGenerate.Name = "cmdGenerate"
        Me.cmdGenerate.Size = New System.Drawing.Size(125, 22)
        Me.cmdGenerate.Text = "Generate Song List"
        Me.cmdGenerate.ToolTipText = "Generate Printable Song List"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'cmdHelp
        '
        Me.cmdHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(23, 22)
        Me.cmdHelp.ToolTipText = "Help"
        '
        'cmdAbout
        '
        Me.cmdAbout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAbout.Image = CType(resources.GetObject("cmdAbout.Image"), System.Drawing.Image)
        Me.cmdAbout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAbout.Name = "cmdAbout"
        Me.cmdAbout.Size = New System.Drawing.Size(23, 22)
        Me.cmdAbout.ToolTipText = "About"
        '
        'cmdActivate
        '
        Me.cmdActivate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdActivate.Image = CType(resources.GetObject("cmdActivate.Image"), System.Drawing.Image)
        Me.cmdActivate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdActivate.Name = "cmdActivate"
        Me.cmdActivate.Size = New System.Drawing.Size(23, 22)
        Me.cmdActivate.ToolTipText = "Activate / License User"
        '
        'panelProgress
        '
        Me.panelProgress.BackColor = System.Drawing.Color.White
        Me.panelProgress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelProgress.Controls.Add(Me.UltraLabel1)
        Me.panelProgress.Controls.Add(Me.lbl2)
        Me.panelProgress.Controls.Add(Me.lblMessage)
        Me.panelProgress.Controls.Add(Me.cmdCancelProgress)
        Me.panelProgress.Controls.Add(Me.ProgressBar1)
        Me.panelProgress.Location = New System.Drawing.Point(7, 52)
        Me.panelProgress.Name = "panelProgress"
        Me.panelProgress.Size = New System.Drawing.Size(365, 151)
        Me.panelProgress.TabIndex = 65
        Me.panelProgress.Visible = False
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(78, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(205, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(159, Byte), Integer))
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.White
        Appearance1.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(364, 23)
        Me.UltraLabel1.TabIndex = 8
        Me.UltraLabel1.Text = " Working..."
        '
        'lbl2
        '
        Me.lbl2.Location = New System.Drawing.Point(13, 50)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(337, 33)
        Me.lbl2.TabIndex = 7
        '
        'lblMessage
        '
        Me.lblMessage.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(13, 26)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(337, 24)
        Me.lblMessage.TabIndex = 6
        Me.lblMessage.Text = "lblMessage"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdCancelProgress
        '
        Me.cmdCancelProgress.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCancelProgress.Location = New System.Drawing.Point(132, 113)
        Me.cmdCancelProgress.Name = "cmdCancelProgress"
        Me.cmdCancelProgress.Size = New System.Drawing.Size(98, 24)
        Me.cmdCancelProgress.TabIndex = 5
        Me.cmdCancelProgress.Text = "&Cancel"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(13, 86)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(337, 21)
        Me.ProgressBar1.TabIndex = 4
        '
        'SaveFileDialogCSV
        '
        Me.SaveFileDialogCSV.DefaultExt = "csv"
        Me.SaveFileDialogCSV.FileName = "Song List"
        Me.SaveFileDialogCSV.Filter = "CSV Files|*.csv|All Files|*.*"
        Me.SaveFileDialogCSV.Title = "Export to CSV"
        '
        'SaveFileDialog2
        '
        Me.SaveFileDialog2.DefaultExt = "rtf"
        Me.SaveFileDialog2.FileName = "Song List"
        Me.SaveFileDialog2.Filter = "Rich Text Format|*.*"
        Me.SaveFileDialog2.InitialDirectory = "Desktop"
        Me.SaveFileDialog2.RestoreDirectory = True
        Me.SaveFileDialog2.Title = "Export RTF (Rich Text Format)"
        '
        'ofdSLG
        '
        Me.ofdSLG.Filter = "SLG File|*.slg"
        Me.ofdSLG.Title = "Open SLG File"
        '
        'sfdSLG
        '
        Me.sfdSLG.DefaultExt = "slg"
        Me.sfdSLG.FileName = "SLG Song Data"
        Me.sfdSLG.Filter = "SLG Files|*.slg"
        Me.sfdSLG.Title = "Save SLG File"
        '
        'ugTitles
        '
        Me.ugTitles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ugTitles.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BorderColor = System.Drawing.Color.Transparent
        Appearance2.ForeColor = System.Drawing.Color.Black
        Me.ugTitles.DisplayLayout.Appearance = Appearance2
        Me.ugTitles.DisplayLayout.AutoFitColumns = True
        Me.ugTitles.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.ugTitles.DisplayLayout.MaxRowScrollRegions = 1
        Me.ugTitles.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.ugTitles.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.WithinBand
        Me.ugTitles.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.ugTitles.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.ugTitles.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.ugTitles.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.ugTitles.DisplayLayout.Override.CardAreaAppearance = Appearance3
        Me.ugTitles.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.ugTitles.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.FontData.BoldAsString = "True"
        Appearance4.FontData.Name = "Arial"
        Appearance4.FontData.SizeInPoints = 10.0!
        Appearance4.ForeColor = System.Drawing.Color.White
        Appearance4.TextHAlign = Infragistics.Win.HAlign.Left
        Appearance4.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.ugTitles.DisplayLayout.Override.HeaderAppearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ugTitles.DisplayLayout.Override.RowAlternateAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.ugTitles.DisplayLayout.Override.RowSelectorAppearance = Appearance6
        Me.ugTitles.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.ugTitles.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(148, Byte), Integer))
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(21, Byte), Integer))
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.ForeColor = System.Drawing.Color.Black
        Me.ugTitles.DisplayLayout.Override.SelectedRowAppearance = Appearance7
        Me.ugTitles.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.ugTitles.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.ugTitles.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.SingleAutoDrag
        Me.ugTitles.DisplayLayout.RowConnectorColor = System.Drawing.Color.Transparent
        Me.ugTitles.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Me.ugTitles.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.ugTitles.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ugTitles.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.ugTitles.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.ugTitles.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ugTitles.Location = New System.Drawing.Point(0, 28)
        Me.ugTitles.Name = "ugTitles"
        Me.ugTitles.Size = New System.Drawing.Size(724, 478)
        Me.ugTitles.TabIndex = 66
        '
        'frmMAIN
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(725, 506)
        Me.Controls.Add(Me.panelProgress)
        Me.Controls.Add(Me.ugTitles)
        Me.Controls.Add(Me.ToolStrip1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(600, 400)
        Me.Name = "frmMAIN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Song List Generator"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.panelProgress.ResumeLayout(False)
        CType(Me.ugTitles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdSep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdAbout As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdActivate As System.Windows.Forms.ToolStripButton
    Friend WithEvents panelProgress As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents cmdCancelProgress As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents SaveFileDialogCSV As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SaveFileDialog2 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents menuSongs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdGenerate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmRemoveFilter As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmDeleteSongs As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblTotal As System.Windows.Forms.ToolStripLabel
    Friend WithEvents menuSort As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdSortATD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdSortTAD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdSortD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdShowVersions As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuOpenSLG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSaveSLG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdExportExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdExportCSV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ofdSLG As System.Windows.Forms.OpenFileDialog
    Friend WithEvents sfdSLG As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmAddSong As System.Windows.Forms.ToolStripButton
    Friend WithEvents ugTitles As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents SaveFileDialogExcel As System.Windows.Forms.SaveFileDialog
End Class
End Namespace
