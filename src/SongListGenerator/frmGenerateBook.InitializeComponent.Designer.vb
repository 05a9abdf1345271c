Namespace SongListGenerator
Partial Class frmGenerateBook
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdGenerate = New System.Windows.Forms.Button
        Me.ddlSort = New System.Windows.Forms.ComboBox
        Me.cbGroupArtist = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblIndentNote = New System.Windows.Forms.Label
        Me.nudIndent = New System.Windows.Forms.NumericUpDown
        Me.panelDC1 = New System.Windows.Forms.Panel
        Me.lblIndentPercent = New System.Windows.Forms.Label
        Me.lblIndent = New System.Windows.Forms.Label
        Me.cbWordWrapCol1 = New System.Windows.Forms.CheckBox
        Me.ddlDataColumn1Width = New System.Windows.Forms.ComboBox
        Me.ddlDataColumn1Align = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ddlDataColumn1Field = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.panelDC2 = New System.Windows.Forms.Panel
        Me.cbWordWrapCol2 = New System.Windows.Forms.CheckBox
        Me.ddlDataColumn2Width = New System.Windows.Forms.ComboBox
        Me.ddlDataColumn2Align = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ddlDataColumn2Field = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.panelDC3 = New System.Windows.Forms.Panel
        Me.cbWordWrapCol3 = New System.Windows.Forms.CheckBox
        Me.ddlDataColumn3Width = New System.Windows.Forms.ComboBox
        Me.ddlDataColumn3Align = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.ddlDataColumn3Field = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.cbUseUniqueSongs = New System.Windows.Forms.CheckBox
        Me.ddlPageColumnCount = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ddlFontSize = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ddlDataColumnCount = New System.Windows.Forms.ComboBox
        Me.gbVersions = New System.Windows.Forms.GroupBox
        Me.cbVersionsLimited = New System.Windows.Forms.CheckBox
        Me.cmdSelectPreferredVersions = New System.Windows.Forms.Button
        Me.txtPreferredVersions = New System.Windows.Forms.TextBox
        Me.cbShowPreferredVersionsFirst = New System.Windows.Forms.CheckBox
        Me.ddlVersionsLimit = New System.Windows.Forms.ComboBox
        Me.cbVersionsShowQtyOnLimitExceed = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cbSkipDupeTitles = New System.Windows.Forms.CheckBox
        Me.lblArtistFontSize = New System.Windows.Forms.Label
        Me.cbArtistItalic = New System.Windows.Forms.CheckBox
        Me.ddlArtistFontSize = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.ddlPresets = New System.Windows.Forms.ComboBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tpLayout = New System.Windows.Forms.TabPage
        Me.tpEffects = New System.Windows.Forms.TabPage
        Me.cmdRestoreDefaultEffects = New System.Windows.Forms.Button
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.tpDisplayStyle = New System.Windows.Forms.TabPage
        Me.tcDisplayStyle = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label27 = New System.Windows.Forms.Label
        Me.cbTonerSaver = New System.Windows.Forms.CheckBox
        Me.gbGrayLevels = New System.Windows.Forms.GroupBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.tbGrayLevelLight = New System.Windows.Forms.TrackBar
        Me.tbGrayLevelDark = New System.Windows.Forms.TrackBar
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.cbBWuseHorizontalLines = New System.Windows.Forms.CheckBox
        Me.cbBWinkSaver = New System.Windows.Forms.CheckBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.panelCustomColorPreview = New System.Windows.Forms.Panel
        Me.lblCCSongDataAlternate = New System.Windows.Forms.Label
        Me.lblCCSongData = New System.Windows.Forms.Label
        Me.lblCCArtistBar = New System.Windows.Forms.Label
        Me.lblCCColumnHeaders = New System.Windows.Forms.Label
        Me.lblCCRightMessage = New System.Windows.Forms.Label
        Me.lblCCBookTitle = New System.Windows.Forms.Label
        Me.lblCCLeftMessage = New System.Windows.Forms.Label
        Me.ucpCCBackColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.ddlCCitem = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.ucpCCForeColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker
        Me.tpPageTop = New System.Windows.Forms.TabPage
        Me.cbShowColumnHeaders = New System.Windows.Forms.CheckBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.cbShowBookType = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ufpURtext = New Infragistics.Win.UltraWinEditors.UltraFontNameEditor
        Me.Label25 = New System.Windows.Forms.Label
        Me.ufpULtext = New Infragistics.Win.UltraWinEditors.UltraFontNameEditor
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtUR = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtUL = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tpPageBottom = New System.Windows.Forms.TabPage
        Me.cbShowDatePrinted = New System.Windows.Forms.CheckBox
        Me.cbShowPageNumbers = New System.Windows.Forms.CheckBox
        Me.tpPage = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.txtPageSizeHeight = New System.Windows.Forms.TextBox
        Me.txtPageSizeWidth = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtPageMarginBottom = New System.Windows.Forms.TextBox
        Me.txtPageMarginRight = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtPageMarginLeft = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtPageMarginTop = New System.Windows.Forms.TextBox
        Me.cbPageFlipEvenPageMargins = New System.Windows.Forms.CheckBox
        Me.cmdRestorePageDefaults = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudIndent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelDC1.SuspendLayout()
        Me.panelDC2.SuspendLayout()
        Me.panelDC3.SuspendLayout()
        Me.gbVersions.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tpLayout.SuspendLayout()
        Me.tpEffects.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.tpDisplayStyle.SuspendLayout()
        Me.tcDisplayStyle.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.gbGrayLevels.SuspendLayout()
        CType(Me.tbGrayLevelLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbGrayLevelDark, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.panelCustomColorPreview.SuspendLayout()
        CType(Me.ucpCCBackColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucpCCForeColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpPageTop.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.ufpURtext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ufpULtext, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpPageBottom.SuspendLayout()
        Me.tpPage.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Sort by"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCancel.Location = New System.Drawing.Point(340, 461)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 101
        Me.cmdCancel.Text = "&Cancel"
        '
        'cmdGenerate
        '
        Me.cmdGenerate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGenerate.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdGenerate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdGenerate.Location = New System.Drawing.Point(259, 461)
        Me.cmdGenerate.Name = "cmdGenerate"
        Me.cmdGenerate.Size = New System.Drawing.Size(75, 23)
        Me.cmdGenerate.TabIndex = 100
        Me.cmdGenerate.Text = "&Generate"
        '
        'ddlSort
        '
        Me.ddlSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlSort.Items.AddRange(New Object() {"Artist", "Title", "DiscID"})
        Me.ddlSort.Location = New System.Drawing.Point(53, 16)
        Me.ddlSort.Name = "ddlSort"
        Me.ddlSort.Size = New System.Drawing.Size(78, 21)
        Me.ddlSort.TabIndex = 0
        '
        'cbGroupArtist
        '
        Me.cbGroupArtist.AutoSize = True
        Me.cbGroupArtist.Checked = True
        Me.cbGroupArtist.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbGroupArtist.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbGroupArtist.Location = New System.Drawing.Point(14, 43)
        Me.cbGroupArtist.Name = "cbGroupArtist"
        Me.cbGroupArtist.Size = New System.Drawing.Size(159, 18)
        Me.cbGroupArtist.TabIndex = 3
        Me.cbGroupArtist.Text = "Group artists in leader rows"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblIndentNote)
        Me.GroupBox1.Controls.Add(Me.nudIndent)
        Me.GroupBox1.Controls.Add(Me.panelDC1)
        Me.GroupBox1.Controls.Add(Me.panelDC2)
        Me.GroupBox1.Controls.Add(Me.panelDC3)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 152)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(392, 162)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Data Columns"
        '
        'lblIndentNote
        '
        Me.lblIndentNote.AutoSize = True
        Me.lblIndentNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIndentNote.ForeColor = System.Drawing.Color.Gray
        Me.lblIndentNote.Location = New System.Drawing.Point(238, 143)
        Me.lblIndentNote.Name = "lblIndentNote"
        Me.lblIndentNote.Size = New System.Drawing.Size(148, 13)
        Me.lblIndentNote.TabIndex = 25
        Me.lblIndentNote.Text = "*Widths calculated after indent"
        '
        'nudIndent
        '
        Me.nudIndent.Location = New System.Drawing.Point(58, 130)
        Me.nudIndent.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.nudIndent.Name = "nudIndent"
        Me.nudIndent.Size = New System.Drawing.Size(40, 20)
        Me.nudIndent.TabIndex = 0
        Me.nudIndent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'panelDC1
        '
        Me.panelDC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelDC1.Controls.Add(Me.lblIndentPercent)
        Me.panelDC1.Controls.Add(Me.lblIndent)
        Me.panelDC1.Controls.Add(Me.cbWordWrapCol1)
        Me.panelDC1.Controls.Add(Me.ddlDataColumn1Width)
        Me.panelDC1.Controls.Add(Me.ddlDataColumn1Align)
        Me.panelDC1.Controls.Add(Me.Label6)
        Me.panelDC1.Controls.Add(Me.ddlDataColumn1Field)
        Me.panelDC1.Controls.Add(Me.Label8)
        Me.panelDC1.Controls.Add(Me.Label7)
        Me.panelDC1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.panelDC1.Location = New System.Drawing.Point(8, 24)
        Me.panelDC1.Name = "panelDC1"
        Me.panelDC1.Size = New System.Drawing.Size(112, 132)
        Me.panelDC1.TabIndex = 24
        '
        'lblIndentPercent
        '
        Me.lblIndentPercent.AutoSize = True
        Me.lblIndentPercent.Location = New System.Drawing.Point(88, 108)
        Me.lblIndentPercent.Name = "lblIndentPercent"
        Me.lblIndentPercent.Size = New System.Drawing.Size(15, 13)
        Me.lblIndentPercent.TabIndex = 13
        Me.lblIndentPercent.Text = "%"
        '
        'lblIndent
        '
        Me.lblIndent.AutoSize = True
        Me.lblIndent.Location = New System.Drawing.Point(8, 108)
        Me.lblIndent.Name = "lblIndent"
        Me.lblIndent.Size = New System.Drawing.Size(41, 13)
        Me.lblIndent.TabIndex = 12
        Me.lblIndent.Text = "Indent*"
        '
        'cbWordWrapCol1
        '
        Me.cbWordWrapCol1.AutoSize = True
        Me.cbWordWrapCol1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbWordWrapCol1.Location = New System.Drawing.Point(8, 83)
        Me.cbWordWrapCol1.Name = "cbWordWrapCol1"
        Me.cbWordWrapCol1.Size = New System.Drawing.Size(87, 18)
        Me.cbWordWrapCol1.TabIndex = 3
        Me.cbWordWrapCol1.Text = "Word Wrap"
        Me.cbWordWrapCol1.UseVisualStyleBackColor = True
        '
        'ddlDataColumn1Width
        '
        Me.ddlDataColumn1Width.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "60", "70", "80", "90", "100"})
        Me.ddlDataColumn1Width.Location = New System.Drawing.Point(48, 56)
        Me.ddlDataColumn1Width.Name = "ddlDataColumn1Width"
        Me.ddlDataColumn1Width.Size = New System.Drawing.Size(42, 21)
        Me.ddlDataColumn1Width.TabIndex = 2
        Me.ddlDataColumn1Width.Text = "50"
        '
        'ddlDataColumn1Align
        '
        Me.ddlDataColumn1Align.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlDataColumn1Align.Items.AddRange(New Object() {"Left", "Center", "Right"})
        Me.ddlDataColumn1Align.Location = New System.Drawing.Point(40, 32)
        Me.ddlDataColumn1Align.Name = "ddlDataColumn1Align"
        Me.ddlDataColumn1Align.Size = New System.Drawing.Size(64, 21)
        Me.ddlDataColumn1Align.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Align"
        '
        'ddlDataColumn1Field
        '
        Me.ddlDataColumn1Field.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlDataColumn1Field.Items.AddRange(New Object() {"Artist", "Title", "DiscID", "Versions"})
        Me.ddlDataColumn1Field.Location = New System.Drawing.Point(8, 8)
        Me.ddlDataColumn1Field.Name = "ddlDataColumn1Field"
        Me.ddlDataColumn1Field.Size = New System.Drawing.Size(96, 21)
        Me.ddlDataColumn1Field.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(88, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(15, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "%"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Width"
        '
        'panelDC2
        '
        Me.panelDC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelDC2.Controls.Add(Me.cbWordWrapCol2)
        Me.panelDC2.Controls.Add(Me.ddlDataColumn2Width)
        Me.panelDC2.Controls.Add(Me.ddlDataColumn2Align)
        Me.panelDC2.Controls.Add(Me.Label11)
        Me.panelDC2.Controls.Add(Me.ddlDataColumn2Field)
        Me.panelDC2.Controls.Add(Me.Label9)
        Me.panelDC2.Controls.Add(Me.Label10)
        Me.panelDC2.Location = New System.Drawing.Point(140, 24)
        Me.panelDC2.Name = "panelDC2"
        Me.panelDC2.Size = New System.Drawing.Size(112, 107)
        Me.panelDC2.TabIndex = 23
        '
        'cbWordWrapCol2
        '
        Me.cbWordWrapCol2.AutoSize = True
        Me.cbWordWrapCol2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbWordWrapCol2.Location = New System.Drawing.Point(11, 83)
        Me.cbWordWrapCol2.Name = "cbWordWrapCol2"
        Me.cbWordWrapCol2.Size = New System.Drawing.Size(87, 18)
        Me.cbWordWrapCol2.TabIndex = 3
        Me.cbWordWrapCol2.Text = "Word Wrap"
        Me.cbWordWrapCol2.UseVisualStyleBackColor = True
        '
        'ddlDataColumn2Width
        '
        Me.ddlDataColumn2Width.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "60", "70", "80", "90", "100"})
        Me.ddlDataColumn2Width.Location = New System.Drawing.Point(48, 56)
        Me.ddlDataColumn2Width.Name = "ddlDataColumn2Width"
        Me.ddlDataColumn2Width.Size = New System.Drawing.Size(42, 21)
        Me.ddlDataColumn2Width.TabIndex = 2
        Me.ddlDataColumn2Width.Text = "50"
        '
        'ddlDataColumn2Align
        '
        Me.ddlDataColumn2Align.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlDataColumn2Align.Items.AddRange(New Object() {"Left", "Center", "Right"})
        Me.ddlDataColumn2Align.Location = New System.Drawing.Point(40, 32)
        Me.ddlDataColumn2Align.Name = "ddlDataColumn2Align"
        Me.ddlDataColumn2Align.Size = New System.Drawing.Size(64, 21)
        Me.ddlDataColumn2Align.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(30, 13)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Align"
        '
        'ddlDataColumn2Field
        '
        Me.ddlDataColumn2Field.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlDataColumn2Field.Items.AddRange(New Object() {"Artist", "Title", "DiscID", "Versions"})
        Me.ddlDataColumn2Field.Location = New System.Drawing.Point(8, 8)
        Me.ddlDataColumn2Field.Name = "ddlDataColumn2Field"
        Me.ddlDataColumn2Field.Size = New System.Drawing.Size(96, 21)
        Me.ddlDataColumn2Field.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(88, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 13)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "%"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 60)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Width"
        '
        'panelDC3
        '
        Me.panelDC3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelDC3.Controls.Add(Me.cbWordWrapCol3)
        Me.panelDC3.Controls.Add(Me.ddlDataColumn3Width)
        Me.panelDC3.Controls.Add(Me.ddlDataColumn3Align)
        Me.panelDC3.Controls.Add(Me.Label14)
        Me.panelDC3.Controls.Add(Me.ddlDataColumn3Field)
        Me.panelDC3.Controls.Add(Me.Label12)
        Me.panelDC3.Controls.Add(Me.Label13)
        Me.panelDC3.Location = New System.Drawing.Point(272, 24)
        Me.panelDC3.Name = "panelDC3"
        Me.panelDC3.Size = New System.Drawing.Size(112, 107)
        Me.panelDC3.TabIndex = 22
        '
        'cbWordWrapCol3
        '
        Me.cbWordWrapCol3.AutoSize = True
        Me.cbWordWrapCol3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbWordWrapCol3.Location = New System.Drawing.Point(11, 83)
        Me.cbWordWrapCol3.Name = "cbWordWrapCol3"
        Me.cbWordWrapCol3.Size = New System.Drawing.Size(87, 18)
        Me.cbWordWrapCol3.TabIndex = 3
        Me.cbWordWrapCol3.Text = "Word Wrap"
        Me.cbWordWrapCol3.UseVisualStyleBackColor = True
        '
        'ddlDataColumn3Width
        '
        Me.ddlDataColumn3Width.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "60", "70", "80", "90", "100"})
        Me.ddlDataColumn3Width.Location = New System.Drawing.Point(48, 56)
        Me.ddlDataColumn3Width.Name = "ddlDataColumn3Width"
        Me.ddlDataColumn3Width.Size = New System.Drawing.Size(42, 21)
        Me.ddlDataColumn3Width.TabIndex = 2
        Me.ddlDataColumn3Width.Text = "50"
        '
        'ddlDataColumn3Align
        '
        Me.ddlDataColumn3Align.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlDataColumn3Align.Items.AddRange(New Object() {"Left", "Center", "Right"})
        Me.ddlDataColumn3Align.Location = New System.Drawing.Point(40, 32)
        Me.ddlDataColumn3Align.Name = "ddlDataColumn3Align"
        Me.ddlDataColumn3Align.Size = New System.Drawing.Size(64, 21)
        Me.ddlDataColumn3Align.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 37)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(30, 13)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "Align"
        '
        'ddlDataColumn3Field
        '
        Me.ddlDataColumn3Field.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlDataColumn3Field.Items.AddRange(New Object() {"Artist", "Title", "DiscID", "Versions"})
        Me.ddlDataColumn3Field.Location = New System.Drawing.Point(8, 8)
        Me.ddlDataColumn3Field.Name = "ddlDataColumn3Field"
        Me.ddlDataColumn3Field.Size = New System.Drawing.Size(96, 21)
        Me.ddlDataColumn3Field.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(88, 60)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(15, 13)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "%"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 60)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 13)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Width"
        '
        'cbUseUniqueSongs
        '
        Me.cbUseUniqueSongs.AutoSize = True
        Me.cbUseUniqueSongs.Checked = True
        Me.cbUseUniqueSongs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbUseUniqueSongs.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbUseUniqueSongs.Location = New System.Drawing.Point(13, 85)
        Me.cbUseUniqueSongs.Name = "cbUseUniqueSongs"
        Me.cbUseUniqueSongs.Size = New System.Drawing.Size(265, 18)
        Me.cbUseUniqueSongs.TabIndex = 6
        Me.cbUseUniqueSongs.Text = "Combine multiple versions of songs into single line"
        '
        'ddlPageColumnCount
        '
        Me.ddlPageColumnCount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlPageColumnCount.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7"})
        Me.ddlPageColumnCount.Location = New System.Drawing.Point(191, 16)
        Me.ddlPageColumnCount.Name = "ddlPageColumnCount"
        Me.ddlPageColumnCount.Size = New System.Drawing.Size(48, 21)
        Me.ddlPageColumnCount.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(140, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Columns"
        '
        'ddlFontSize
        '
        Me.ddlFontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlFontSize.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ddlFontSize.Location = New System.Drawing.Point(325, 16)
        Me.ddlFontSize.Name = "ddlFontSize"
        Me.ddlFontSize.Size = New System.Drawing.Size(48, 21)
        Me.ddlFontSize.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(247, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Song font size"
        '
        'ddlDataColumnCount
        '
        Me.ddlDataColumnCount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlDataColumnCount.Items.AddRange(New Object() {"1", "2", "3"})
        Me.ddlDataColumnCount.Location = New System.Drawing.Point(90, 148)
        Me.ddlDataColumnCount.Name = "ddlDataColumnCount"
        Me.ddlDataColumnCount.Size = New System.Drawing.Size(40, 21)
        Me.ddlDataColumnCount.TabIndex = 1
        '
        'gbVersions
        '
        Me.gbVersions.Controls.Add(Me.cbVersionsLimited)
        Me.gbVersions.Controls.Add(Me.cmdSelectPreferredVersions)
        Me.gbVersions.Controls.Add(Me.txtPreferredVersions)
        Me.gbVersions.Controls.Add(Me.cbShowPreferredVersionsFirst)
        Me.gbVersions.Controls.Add(Me.ddlVersionsLimit)
        Me.gbVersions.Controls.Add(Me.cbVersionsShowQtyOnLimitExceed)
        Me.gbVersions.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbVersions.Location = New System.Drawing.Point(8, 320)
        Me.gbVersions.Name = "gbVersions"
        Me.gbVersions.Size = New System.Drawing.Size(392, 95)
        Me.gbVersions.TabIndex = 18
        Me.gbVersions.TabStop = False
        Me.gbVersions.Text = "Versions Column"
        '
        'cbVersionsLimited
        '
        Me.cbVersionsLimited.AutoSize = True
        Me.cbVersionsLimited.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbVersionsLimited.Location = New System.Drawing.Point(15, 44)
        Me.cbVersionsLimited.Name = "cbVersionsLimited"
        Me.cbVersionsLimited.Size = New System.Drawing.Size(176, 18)
        Me.cbVersionsLimited.TabIndex = 2
        Me.cbVersionsLimited.Text = "Limit number of versions to first"
        '
        'cmdSelectPreferredVersions
        '
        Me.cmdSelectPreferredVersions.Location = New System.Drawing.Point(321, 16)
        Me.cmdSelectPreferredVersions.Name = "cmdSelectPreferredVersions"
        Me.cmdSelectPreferredVersions.Size = New System.Drawing.Size(56, 23)
        Me.cmdSelectPreferredVersions.TabIndex = 1
        Me.cmdSelectPreferredVersions.Text = "Choose"
        Me.cmdSelectPreferredVersions.UseVisualStyleBackColor = True
        '
        'txtPreferredVersions
        '
        Me.txtPreferredVersions.Location = New System.Drawing.Point(181, 18)
        Me.txtPreferredVersions.Name = "txtPreferredVersions"
        Me.txtPreferredVersions.ReadOnly = True
        Me.txtPreferredVersions.Size = New System.Drawing.Size(137, 20)
        Me.txtPreferredVersions.TabIndex = 23
        '
        'cbShowPreferredVersionsFirst
        '
        Me.cbShowPreferredVersionsFirst.AutoSize = True
        Me.cbShowPreferredVersionsFirst.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbShowPreferredVersionsFirst.Location = New System.Drawing.Point(15, 20)
        Me.cbShowPreferredVersionsFirst.Name = "cbShowPreferredVersionsFirst"
        Me.cbShowPreferredVersionsFirst.Size = New System.Drawing.Size(165, 18)
        Me.cbShowPreferredVersionsFirst.TabIndex = 0
        Me.cbShowPreferredVersionsFirst.Text = "Show preferred versions first"
        '
        'ddlVersionsLimit
        '
        Me.ddlVersionsLimit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlVersionsLimit.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ddlVersionsLimit.Location = New System.Drawing.Point(197, 43)
        Me.ddlVersionsLimit.Name = "ddlVersionsLimit"
        Me.ddlVersionsLimit.Size = New System.Drawing.Size(40, 21)
        Me.ddlVersionsLimit.TabIndex = 3
        '
        'cbVersionsShowQtyOnLimitExceed
        '
        Me.cbVersionsShowQtyOnLimitExceed.AutoSize = True
        Me.cbVersionsShowQtyOnLimitExceed.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbVersionsShowQtyOnLimitExceed.Location = New System.Drawing.Point(15, 68)
        Me.cbVersionsShowQtyOnLimitExceed.Name = "cbVersionsShowQtyOnLimitExceed"
        Me.cbVersionsShowQtyOnLimitExceed.Size = New System.Drawing.Size(252, 18)
        Me.cbVersionsShowQtyOnLimitExceed.TabIndex = 4
        Me.cbVersionsShowQtyOnLimitExceed.Text = "Show quantity of versions when limit exceeded"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cbSkipDupeTitles)
        Me.GroupBox4.Controls.Add(Me.lblArtistFontSize)
        Me.GroupBox4.Controls.Add(Me.cbArtistItalic)
        Me.GroupBox4.Controls.Add(Me.ddlArtistFontSize)
        Me.GroupBox4.Controls.Add(Me.cbUseUniqueSongs)
        Me.GroupBox4.Controls.Add(Me.ddlPageColumnCount)
        Me.GroupBox4.Controls.Add(Me.ddlFontSize)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.ddlSort)
        Me.GroupBox4.Controls.Add(Me.cbGroupArtist)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Location = New System.Drawing.Point(8, 33)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(392, 109)
        Me.GroupBox4.TabIndex = 19
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Book Options"
        '
        'cbSkipDupeTitles
        '
        Me.cbSkipDupeTitles.AutoSize = True
        Me.cbSkipDupeTitles.Checked = True
        Me.cbSkipDupeTitles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSkipDupeTitles.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbSkipDupeTitles.Location = New System.Drawing.Point(13, 64)
        Me.cbSkipDupeTitles.Name = "cbSkipDupeTitles"
        Me.cbSkipDupeTitles.Size = New System.Drawing.Size(296, 18)
        Me.cbSkipDupeTitles.TabIndex = 20
        Me.cbSkipDupeTitles.Text = "For duplicate titles by different artists, print title only once"
        '
        'lblArtistFontSize
        '
        Me.lblArtistFontSize.AutoSize = True
        Me.lblArtistFontSize.Location = New System.Drawing.Point(179, 45)
        Me.lblArtistFontSize.Name = "lblArtistFontSize"
        Me.lblArtistFontSize.Size = New System.Drawing.Size(72, 13)
        Me.lblArtistFontSize.TabIndex = 19
        Me.lblArtistFontSize.Text = "Artist font size"
        '
        'cbArtistItalic
        '
        Me.cbArtistItalic.AutoSize = True
        Me.cbArtistItalic.Checked = True
        Me.cbArtistItalic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbArtistItalic.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbArtistItalic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbArtistItalic.Location = New System.Drawing.Point(307, 43)
        Me.cbArtistItalic.Name = "cbArtistItalic"
        Me.cbArtistItalic.Size = New System.Drawing.Size(79, 18)
        Me.cbArtistItalic.TabIndex = 5
        Me.cbArtistItalic.Text = "Artist italic"
        '
        'ddlArtistFontSize
        '
        Me.ddlArtistFontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlArtistFontSize.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ddlArtistFontSize.Location = New System.Drawing.Point(256, 42)
        Me.ddlArtistFontSize.Name = "ddlArtistFontSize"
        Me.ddlArtistFontSize.Size = New System.Drawing.Size(48, 21)
        Me.ddlArtistFontSize.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 10)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 13)
        Me.Label15.TabIndex = 20
        Me.Label15.Text = "Book Presets"
        '
        'ddlPresets
        '
        Me.ddlPresets.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlPresets.Items.AddRange(New Object() {"General Music List by Artist (3 Columns)", "General Music List by Artist (4 Columns)", "General Music List by Title (2 Columns)", "Karaoke List by Artist (Single Column)", "Karaoke List by Artist (2 Columns)", "Karaoke List by Artist (2 Columns w/full DiscIDs)", "Karaoke List by Artist (3 Columns)", "Karaoke List by Title (Single Column)", "Karaoke List by Title (2 Columns)", "Karaoke List by Title (2 Columns w/full DiscIDs)", "Karaoke Track Inventory (7 Columns)", "Title Only List (3 Columns)"})
        Me.ddlPresets.Location = New System.Drawing.Point(90, 7)
        Me.ddlPresets.Name = "ddlPresets"
        Me.ddlPresets.Size = New System.Drawing.Size(310, 21)
        Me.ddlPresets.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tpLayout)
        Me.TabControl1.Controls.Add(Me.tpEffects)
        Me.TabControl1.Controls.Add(Me.tpPage)
        Me.TabControl1.Location = New System.Drawing.Point(4, 5)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(416, 447)
        Me.TabControl1.TabIndex = 22
        Me.TabControl1.TabStop = False
        '
        'tpLayout
        '
        Me.tpLayout.BackColor = System.Drawing.SystemColors.Control
        Me.tpLayout.Controls.Add(Me.ddlDataColumnCount)
        Me.tpLayout.Controls.Add(Me.ddlPresets)
        Me.tpLayout.Controls.Add(Me.GroupBox4)
        Me.tpLayout.Controls.Add(Me.Label15)
        Me.tpLayout.Controls.Add(Me.gbVersions)
        Me.tpLayout.Controls.Add(Me.GroupBox1)
        Me.tpLayout.Location = New System.Drawing.Point(4, 22)
        Me.tpLayout.Name = "tpLayout"
        Me.tpLayout.Size = New System.Drawing.Size(408, 421)
        Me.tpLayout.TabIndex = 0
        Me.tpLayout.Text = "Layout"
        '
        'tpEffects
        '
        Me.tpEffects.BackColor = System.Drawing.SystemColors.Control
        Me.tpEffects.Controls.Add(Me.cmdRestoreDefaultEffects)
        Me.tpEffects.Controls.Add(Me.TabControl2)
        Me.tpEffects.Location = New System.Drawing.Point(4, 22)
        Me.tpEffects.Name = "tpEffects"
        Me.tpEffects.Size = New System.Drawing.Size(408, 421)
        Me.tpEffects.TabIndex = 2
        Me.tpEffects.Text = "Effects"
        '
        'cmdRestoreDefaultEffects
        '
        Me.cmdRestoreDefaultEffects.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRestoreDefaultEffects.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdRestoreDefaultEffects.Location = New System.Drawing.Point(272, 393)
        Me.cmdRestoreDefaultEffects.Name = "cmdRestoreDefaultEffects"
        Me.cmdRestoreDefaultEffects.Size = New System.Drawing.Size(128, 23)
        Me.cmdRestoreDefaultEffects.TabIndex = 99
        Me.cmdRestoreDefaultEffects.Text = "Restore Default Effects"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.tpDisplayStyle)
        Me.TabControl2.Controls.Add(Me.tpPageTop)
        Me.TabControl2.Controls.Add(Me.tpPageBottom)
        Me.TabControl2.Location = New System.Drawing.Point(3, 3)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(402, 370)
        Me.TabControl2.TabIndex = 1
        '
        'tpDisplayStyle
        '
        Me.tpDisplayStyle.BackColor = System.Drawing.SystemColors.Control
        Me.tpDisplayStyle.Controls.Add(Me.tcDisplayStyle)
        Me.tpDisplayStyle.Location = New System.Drawing.Point(4, 22)
        Me.tpDisplayStyle.Name = "tpDisplayStyle"
        Me.tpDisplayStyle.Size = New System.Drawing.Size(394, 344)
        Me.tpDisplayStyle.TabIndex = 1
        Me.tpDisplayStyle.Text = "Display Style"
        '
        'tcDisplayStyle
        '
        Me.tcDisplayStyle.Controls.Add(Me.TabPage1)
        Me.tcDisplayStyle.Controls.Add(Me.TabPage2)
        Me.tcDisplayStyle.Controls.Add(Me.TabPage3)
        Me.tcDisplayStyle.Location = New System.Drawing.Point(3, 3)
        Me.tcDisplayStyle.Name = "tcDisplayStyle"
        Me.tcDisplayStyle.SelectedIndex = 0
        Me.tcDisplayStyle.Size = New System.Drawing.Size(388, 338)
        Me.tcDisplayStyle.TabIndex = 20
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.cbTonerSaver)
        Me.TabPage1.Controls.Add(Me.gbGrayLevels)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(380, 312)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Standard"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(3, 3)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(231, 13)
        Me.Label27.TabIndex = 16
        Me.Label27.Text = "for use with laser printers or professional printing"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbTonerSaver
        '
        Me.cbTonerSaver.BackColor = System.Drawing.SystemColors.Control
        Me.cbTonerSaver.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbTonerSaver.Location = New System.Drawing.Point(38, 202)
        Me.cbTonerSaver.Name = "cbTonerSaver"
        Me.cbTonerSaver.Size = New System.Drawing.Size(305, 24)
        Me.cbTonerSaver.TabIndex = 19
        Me.cbTonerSaver.Text = "Ink/Toner Saver (Removes Background Shading)"
        Me.cbTonerSaver.UseVisualStyleBackColor = False
        '
        'gbGrayLevels
        '
        Me.gbGrayLevels.BackColor = System.Drawing.Color.White
        Me.gbGrayLevels.Controls.Add(Me.Label38)
        Me.gbGrayLevels.Controls.Add(Me.Label37)
        Me.gbGrayLevels.Controls.Add(Me.Label36)
        Me.gbGrayLevels.Controls.Add(Me.Label35)
        Me.gbGrayLevels.Controls.Add(Me.Label29)
        Me.gbGrayLevels.Controls.Add(Me.Label16)
        Me.gbGrayLevels.Controls.Add(Me.tbGrayLevelLight)
        Me.gbGrayLevels.Controls.Add(Me.tbGrayLevelDark)
        Me.gbGrayLevels.Location = New System.Drawing.Point(32, 41)
        Me.gbGrayLevels.Name = "gbGrayLevels"
        Me.gbGrayLevels.Size = New System.Drawing.Size(305, 121)
        Me.gbGrayLevels.TabIndex = 18
        Me.gbGrayLevels.TabStop = False
        Me.gbGrayLevels.Text = "Gray Levels"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.Gray
        Me.Label38.Location = New System.Drawing.Point(156, 92)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(39, 13)
        Me.Label38.TabIndex = 7
        Me.Label38.Text = "Darker"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.Gray
        Me.Label37.Location = New System.Drawing.Point(3, 92)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(39, 13)
        Me.Label37.TabIndex = 6
        Me.Label37.Text = "Darker"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.Color.DarkGray
        Me.Label36.Location = New System.Drawing.Point(107, 92)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(39, 13)
        Me.Label36.TabIndex = 5
        Me.Label36.Text = "Lighter"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.DarkGray
        Me.Label35.Location = New System.Drawing.Point(260, 92)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(39, 13)
        Me.Label35.TabIndex = 4
        Me.Label35.Text = "Lighter"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(49, 26)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(55, 13)
        Me.Label29.TabIndex = 3
        Me.Label29.Text = "Light Gray"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(203, 26)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(55, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Dark Gray"
        '
        'tbGrayLevelLight
        '
        Me.tbGrayLevelLight.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.tbGrayLevelLight.LargeChange = 20
        Me.tbGrayLevelLight.Location = New System.Drawing.Point(6, 44)
        Me.tbGrayLevelLight.Maximum = 255
        Me.tbGrayLevelLight.Minimum = 225
        Me.tbGrayLevelLight.Name = "tbGrayLevelLight"
        Me.tbGrayLevelLight.Size = New System.Drawing.Size(140, 45)
        Me.tbGrayLevelLight.TabIndex = 2
        Me.tbGrayLevelLight.TickFrequency = 5
        Me.tbGrayLevelLight.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tbGrayLevelLight.Value = 240
        '
        'tbGrayLevelDark
        '
        Me.tbGrayLevelDark.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.tbGrayLevelDark.Location = New System.Drawing.Point(159, 44)
        Me.tbGrayLevelDark.Maximum = 220
        Me.tbGrayLevelDark.Minimum = 190
        Me.tbGrayLevelDark.Name = "tbGrayLevelDark"
        Me.tbGrayLevelDark.Size = New System.Drawing.Size(140, 45)
        Me.tbGrayLevelDark.TabIndex = 3
        Me.tbGrayLevelDark.TickFrequency = 5
        Me.tbGrayLevelDark.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tbGrayLevelDark.Value = 205
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.cbBWuseHorizontalLines)
        Me.TabPage2.Controls.Add(Me.cbBWinkSaver)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(380, 312)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Black & White"
        '
        'cbBWuseHorizontalLines
        '
        Me.cbBWuseHorizontalLines.BackColor = System.Drawing.SystemColors.Control
        Me.cbBWuseHorizontalLines.Checked = True
        Me.cbBWuseHorizontalLines.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbBWuseHorizontalLines.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbBWuseHorizontalLines.Location = New System.Drawing.Point(30, 41)
        Me.cbBWuseHorizontalLines.Name = "cbBWuseHorizontalLines"
        Me.cbBWuseHorizontalLines.Size = New System.Drawing.Size(305, 24)
        Me.cbBWuseHorizontalLines.TabIndex = 21
        Me.cbBWuseHorizontalLines.Text = "Display horizontal lines between songs"
        Me.cbBWuseHorizontalLines.UseVisualStyleBackColor = False
        '
        'cbBWinkSaver
        '
        Me.cbBWinkSaver.BackColor = System.Drawing.SystemColors.Control
        Me.cbBWinkSaver.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbBWinkSaver.Location = New System.Drawing.Point(30, 71)
        Me.cbBWinkSaver.Name = "cbBWinkSaver"
        Me.cbBWinkSaver.Size = New System.Drawing.Size(305, 24)
        Me.cbBWinkSaver.TabIndex = 20
        Me.cbBWinkSaver.Text = "Ink Saver (Change Artist bars to white background)"
        Me.cbBWinkSaver.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(3, 3)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(223, 13)
        Me.Label28.TabIndex = 17
        Me.Label28.Text = "for use with inkjet and lower resolution printers"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.Label34)
        Me.TabPage3.Controls.Add(Me.Label41)
        Me.TabPage3.Controls.Add(Me.panelCustomColorPreview)
        Me.TabPage3.Controls.Add(Me.ucpCCBackColor)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.ddlCCitem)
        Me.TabPage3.Controls.Add(Me.Label30)
        Me.TabPage3.Controls.Add(Me.ucpCCForeColor)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(380, 312)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Custom Color"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.Gray
        Me.Label34.Location = New System.Drawing.Point(168, 36)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(45, 13)
        Me.Label34.TabIndex = 25
        Me.Label34.Text = "Preview"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.Color.Gray
        Me.Label41.Location = New System.Drawing.Point(135, 163)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(110, 13)
        Me.Label41.TabIndex = 24
        Me.Label41.Text = "Click an item to select"
        '
        'panelCustomColorPreview
        '
        Me.panelCustomColorPreview.BackColor = System.Drawing.Color.White
        Me.panelCustomColorPreview.Controls.Add(Me.lblCCSongDataAlternate)
        Me.panelCustomColorPreview.Controls.Add(Me.lblCCSongData)
        Me.panelCustomColorPreview.Controls.Add(Me.lblCCArtistBar)
        Me.panelCustomColorPreview.Controls.Add(Me.lblCCColumnHeaders)
        Me.panelCustomColorPreview.Controls.Add(Me.lblCCRightMessage)
        Me.panelCustomColorPreview.Controls.Add(Me.lblCCBookTitle)
        Me.panelCustomColorPreview.Controls.Add(Me.lblCCLeftMessage)
        Me.panelCustomColorPreview.Location = New System.Drawing.Point(3, 53)
        Me.panelCustomColorPreview.Name = "panelCustomColorPreview"
        Me.panelCustomColorPreview.Size = New System.Drawing.Size(374, 106)
        Me.panelCustomColorPreview.TabIndex = 23
        '
        'lblCCSongDataAlternate
        '
        Me.lblCCSongDataAlternate.BackColor = System.Drawing.Color.AliceBlue
        Me.lblCCSongDataAlternate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCSongDataAlternate.Location = New System.Drawing.Point(18, 75)
        Me.lblCCSongDataAlternate.Name = "lblCCSongDataAlternate"
        Me.lblCCSongDataAlternate.Size = New System.Drawing.Size(168, 19)
        Me.lblCCSongDataAlternate.TabIndex = 6
        Me.lblCCSongDataAlternate.Text = "Song Data (alternate lines)"
        Me.lblCCSongDataAlternate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCCSongData
        '
        Me.lblCCSongData.BackColor = System.Drawing.Color.White
        Me.lblCCSongData.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCSongData.Location = New System.Drawing.Point(18, 56)
        Me.lblCCSongData.Name = "lblCCSongData"
        Me.lblCCSongData.Size = New System.Drawing.Size(168, 19)
        Me.lblCCSongData.TabIndex = 5
        Me.lblCCSongData.Text = "Song Data"
        Me.lblCCSongData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCCArtistBar
        '
        Me.lblCCArtistBar.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblCCArtistBar.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCArtistBar.Location = New System.Drawing.Point(3, 37)
        Me.lblCCArtistBar.Name = "lblCCArtistBar"
        Me.lblCCArtistBar.Size = New System.Drawing.Size(183, 19)
        Me.lblCCArtistBar.TabIndex = 4
        Me.lblCCArtistBar.Text = "Artist Bar"
        Me.lblCCArtistBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCCColumnHeaders
        '
        Me.lblCCColumnHeaders.BackColor = System.Drawing.Color.MidnightBlue
        Me.lblCCColumnHeaders.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCColumnHeaders.ForeColor = System.Drawing.Color.White
        Me.lblCCColumnHeaders.Location = New System.Drawing.Point(3, 23)
        Me.lblCCColumnHeaders.Name = "lblCCColumnHeaders"
        Me.lblCCColumnHeaders.Size = New System.Drawing.Size(368, 14)
        Me.lblCCColumnHeaders.TabIndex = 3
        Me.lblCCColumnHeaders.Text = "Column Headers"
        Me.lblCCColumnHeaders.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCCRightMessage
        '
        Me.lblCCRightMessage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCRightMessage.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblCCRightMessage.Location = New System.Drawing.Point(247, 0)
        Me.lblCCRightMessage.Name = "lblCCRightMessage"
        Me.lblCCRightMessage.Size = New System.Drawing.Size(124, 23)
        Me.lblCCRightMessage.TabIndex = 2
        Me.lblCCRightMessage.Text = "Right Message"
        Me.lblCCRightMessage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCCBookTitle
        '
        Me.lblCCBookTitle.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblCCBookTitle.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCBookTitle.Location = New System.Drawing.Point(123, 0)
        Me.lblCCBookTitle.Name = "lblCCBookTitle"
        Me.lblCCBookTitle.Size = New System.Drawing.Size(128, 23)
        Me.lblCCBookTitle.TabIndex = 1
        Me.lblCCBookTitle.Text = "Book Title"
        Me.lblCCBookTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCCLeftMessage
        '
        Me.lblCCLeftMessage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCLeftMessage.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblCCLeftMessage.Location = New System.Drawing.Point(3, 0)
        Me.lblCCLeftMessage.Name = "lblCCLeftMessage"
        Me.lblCCLeftMessage.Size = New System.Drawing.Size(121, 23)
        Me.lblCCLeftMessage.TabIndex = 0
        Me.lblCCLeftMessage.Text = "Left Message"
        Me.lblCCLeftMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ucpCCBackColor
        '
        Me.ucpCCBackColor.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.ucpCCBackColor.Color = System.Drawing.Color.Black
        Me.ucpCCBackColor.Location = New System.Drawing.Point(132, 248)
        Me.ucpCCBackColor.Name = "ucpCCBackColor"
        Me.ucpCCBackColor.Size = New System.Drawing.Size(197, 17)
        Me.ucpCCBackColor.TabIndex = 22
        Me.ucpCCBackColor.Text = "Black"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(74, 225)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(52, 13)
        Me.Label33.TabIndex = 21
        Me.Label33.Text = "ForeColor"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(71, 252)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(56, 13)
        Me.Label32.TabIndex = 20
        Me.Label32.Text = "BackColor"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(97, 199)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(27, 13)
        Me.Label31.TabIndex = 19
        Me.Label31.Text = "Item"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ddlCCitem
        '
        Me.ddlCCitem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlCCitem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ddlCCitem.FormattingEnabled = True
        Me.ddlCCitem.Items.AddRange(New Object() {"Artist Bar", "Book Title", "Column Headers", "Left Message", "Right Message", "Song Data", "Song Data (alternate lines)"})
        Me.ddlCCitem.Location = New System.Drawing.Point(129, 194)
        Me.ddlCCitem.Name = "ddlCCitem"
        Me.ddlCCitem.Size = New System.Drawing.Size(200, 21)
        Me.ddlCCitem.TabIndex = 18
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(3, 3)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(308, 13)
        Me.Label30.TabIndex = 17
        Me.Label30.Text = "for use with color printers (laser preferred) or professional printing"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ucpCCForeColor
        '
        Me.ucpCCForeColor.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.ucpCCForeColor.Color = System.Drawing.Color.White
        Me.ucpCCForeColor.Location = New System.Drawing.Point(132, 221)
        Me.ucpCCForeColor.Name = "ucpCCForeColor"
        Me.ucpCCForeColor.Size = New System.Drawing.Size(197, 17)
        Me.ucpCCForeColor.TabIndex = 0
        Me.ucpCCForeColor.Text = "White"
        '
        'tpPageTop
        '
        Me.tpPageTop.BackColor = System.Drawing.SystemColors.Control
        Me.tpPageTop.Controls.Add(Me.cbShowColumnHeaders)
        Me.tpPageTop.Controls.Add(Me.Label26)
        Me.tpPageTop.Controls.Add(Me.cbShowBookType)
        Me.tpPageTop.Controls.Add(Me.GroupBox2)
        Me.tpPageTop.Location = New System.Drawing.Point(4, 22)
        Me.tpPageTop.Name = "tpPageTop"
        Me.tpPageTop.Size = New System.Drawing.Size(394, 344)
        Me.tpPageTop.TabIndex = 0
        Me.tpPageTop.Text = "Page Top"
        '
        'cbShowColumnHeaders
        '
        Me.cbShowColumnHeaders.BackColor = System.Drawing.SystemColors.Control
        Me.cbShowColumnHeaders.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbShowColumnHeaders.Location = New System.Drawing.Point(24, 165)
        Me.cbShowColumnHeaders.Name = "cbShowColumnHeaders"
        Me.cbShowColumnHeaders.Size = New System.Drawing.Size(336, 24)
        Me.cbShowColumnHeaders.TabIndex = 16
        Me.cbShowColumnHeaders.Text = "Show Column Headers"
        Me.cbShowColumnHeaders.UseVisualStyleBackColor = False
        '
        'Label26
        '
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(45, 132)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(320, 16)
        Me.Label26.TabIndex = 15
        Me.Label26.Text = "(hiding increases room for custom messages)"
        '
        'cbShowBookType
        '
        Me.cbShowBookType.BackColor = System.Drawing.SystemColors.Control
        Me.cbShowBookType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbShowBookType.Location = New System.Drawing.Point(24, 110)
        Me.cbShowBookType.Name = "cbShowBookType"
        Me.cbShowBookType.Size = New System.Drawing.Size(336, 24)
        Me.cbShowBookType.TabIndex = 4
        Me.cbShowBookType.Text = "Show 'Book Type' Title (""Songs by Artist"",""Songs by Title"", etc...) "
        Me.cbShowBookType.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ufpURtext)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.ufpULtext)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.txtUR)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtUL)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(368, 88)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Top of Page Custom Messages"
        '
        'ufpURtext
        '
        Me.ufpURtext.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.OfficeXP
        Me.ufpURtext.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.ufpURtext.Location = New System.Drawing.Point(216, 56)
        Me.ufpURtext.Name = "ufpURtext"
        Me.ufpURtext.Size = New System.Drawing.Size(136, 21)
        Me.ufpURtext.TabIndex = 3
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(190, 60)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(40, 16)
        Me.Label25.TabIndex = 15
        Me.Label25.Text = "Font"
        '
        'ufpULtext
        '
        Me.ufpULtext.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.OfficeXP
        Me.ufpULtext.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.ufpULtext.Location = New System.Drawing.Point(40, 56)
        Me.ufpULtext.Name = "ufpULtext"
        Me.ufpULtext.Size = New System.Drawing.Size(136, 21)
        Me.ufpULtext.TabIndex = 1
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(14, 60)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 16)
        Me.Label24.TabIndex = 14
        Me.Label24.Text = "Font"
        '
        'txtUR
        '
        Me.txtUR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUR.Location = New System.Drawing.Point(192, 32)
        Me.txtUR.Name = "txtUR"
        Me.txtUR.Size = New System.Drawing.Size(160, 20)
        Me.txtUR.TabIndex = 2
        Me.txtUR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(224, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 16)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Upper Right Message"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtUL
        '
        Me.txtUL.Location = New System.Drawing.Point(16, 32)
        Me.txtUL.Name = "txtUL"
        Me.txtUL.Size = New System.Drawing.Size(160, 20)
        Me.txtUL.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 16)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Upper Left Message"
        '
        'tpPageBottom
        '
        Me.tpPageBottom.BackColor = System.Drawing.SystemColors.Control
        Me.tpPageBottom.Controls.Add(Me.cbShowDatePrinted)
        Me.tpPageBottom.Controls.Add(Me.cbShowPageNumbers)
        Me.tpPageBottom.Location = New System.Drawing.Point(4, 22)
        Me.tpPageBottom.Name = "tpPageBottom"
        Me.tpPageBottom.Size = New System.Drawing.Size(394, 344)
        Me.tpPageBottom.TabIndex = 2
        Me.tpPageBottom.Text = "Page Bottom"
        '
        'cbShowDatePrinted
        '
        Me.cbShowDatePrinted.BackColor = System.Drawing.SystemColors.Control
        Me.cbShowDatePrinted.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbShowDatePrinted.Location = New System.Drawing.Point(42, 45)
        Me.cbShowDatePrinted.Name = "cbShowDatePrinted"
        Me.cbShowDatePrinted.Size = New System.Drawing.Size(152, 23)
        Me.cbShowDatePrinted.TabIndex = 0
        Me.cbShowDatePrinted.Text = "Show Date Printed"
        Me.cbShowDatePrinted.UseVisualStyleBackColor = False
        '
        'cbShowPageNumbers
        '
        Me.cbShowPageNumbers.BackColor = System.Drawing.SystemColors.Control
        Me.cbShowPageNumbers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbShowPageNumbers.Location = New System.Drawing.Point(42, 97)
        Me.cbShowPageNumbers.Name = "cbShowPageNumbers"
        Me.cbShowPageNumbers.Size = New System.Drawing.Size(152, 24)
        Me.cbShowPageNumbers.TabIndex = 1
        Me.cbShowPageNumbers.Text = "Show Page Numbers"
        Me.cbShowPageNumbers.UseVisualStyleBackColor = False
        '
        'tpPage
        '
        Me.tpPage.BackColor = System.Drawing.SystemColors.Control
        Me.tpPage.Controls.Add(Me.GroupBox5)
        Me.tpPage.Location = New System.Drawing.Point(4, 22)
        Me.tpPage.Name = "tpPage"
        Me.tpPage.Size = New System.Drawing.Size(408, 421)
        Me.tpPage.TabIndex = 1
        Me.tpPage.Text = "Page"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.GroupBox7)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.cmdRestorePageDefaults)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox5.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(392, 260)
        Me.GroupBox5.TabIndex = 12
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Page Setup (in inches)"
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label23.BackColor = System.Drawing.Color.DimGray
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(8, 220)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(232, 32)
        Me.Label23.TabIndex = 15
        Me.Label23.Text = "Note: Some printers have margin minimums.  Remember to test print a single page f" & _
            "irst."
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtPageSizeHeight)
        Me.GroupBox7.Controls.Add(Me.txtPageSizeWidth)
        Me.GroupBox7.Controls.Add(Me.Label21)
        Me.GroupBox7.Controls.Add(Me.Label22)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 24)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(376, 48)
        Me.GroupBox7.TabIndex = 14
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Paper Size"
        '
        'txtPageSizeHeight
        '
        Me.txtPageSizeHeight.Location = New System.Drawing.Point(224, 16)
        Me.txtPageSizeHeight.Name = "txtPageSizeHeight"
        Me.txtPageSizeHeight.Size = New System.Drawing.Size(40, 20)
        Me.txtPageSizeHeight.TabIndex = 2
        '
        'txtPageSizeWidth
        '
        Me.txtPageSizeWidth.Location = New System.Drawing.Point(112, 16)
        Me.txtPageSizeWidth.Name = "txtPageSizeWidth"
        Me.txtPageSizeWidth.Size = New System.Drawing.Size(40, 20)
        Me.txtPageSizeWidth.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(184, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(40, 16)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "Height"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(72, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 16)
        Me.Label22.TabIndex = 9
        Me.Label22.Text = "Width"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtPageMarginBottom)
        Me.GroupBox6.Controls.Add(Me.txtPageMarginRight)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.txtPageMarginLeft)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.txtPageMarginTop)
        Me.GroupBox6.Controls.Add(Me.cbPageFlipEvenPageMargins)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 80)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(376, 128)
        Me.GroupBox6.TabIndex = 13
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Margins"
        '
        'txtPageMarginBottom
        '
        Me.txtPageMarginBottom.Location = New System.Drawing.Point(168, 64)
        Me.txtPageMarginBottom.Name = "txtPageMarginBottom"
        Me.txtPageMarginBottom.Size = New System.Drawing.Size(40, 20)
        Me.txtPageMarginBottom.TabIndex = 6
        '
        'txtPageMarginRight
        '
        Me.txtPageMarginRight.Location = New System.Drawing.Point(232, 40)
        Me.txtPageMarginRight.Name = "txtPageMarginRight"
        Me.txtPageMarginRight.Size = New System.Drawing.Size(40, 20)
        Me.txtPageMarginRight.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(64, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 16)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Left"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(272, 40)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 16)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Right"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtPageMarginLeft
        '
        Me.txtPageMarginLeft.Location = New System.Drawing.Point(104, 40)
        Me.txtPageMarginLeft.Name = "txtPageMarginLeft"
        Me.txtPageMarginLeft.Size = New System.Drawing.Size(40, 20)
        Me.txtPageMarginLeft.TabIndex = 4
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(128, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(40, 16)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "Top"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(128, 64)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 16)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Bottom"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPageMarginTop
        '
        Me.txtPageMarginTop.Location = New System.Drawing.Point(168, 16)
        Me.txtPageMarginTop.Name = "txtPageMarginTop"
        Me.txtPageMarginTop.Size = New System.Drawing.Size(40, 20)
        Me.txtPageMarginTop.TabIndex = 3
        '
        'cbPageFlipEvenPageMargins
        '
        Me.cbPageFlipEvenPageMargins.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbPageFlipEvenPageMargins.Location = New System.Drawing.Point(24, 104)
        Me.cbPageFlipEvenPageMargins.Name = "cbPageFlipEvenPageMargins"
        Me.cbPageFlipEvenPageMargins.Size = New System.Drawing.Size(336, 16)
        Me.cbPageFlipEvenPageMargins.TabIndex = 7
        Me.cbPageFlipEvenPageMargins.Text = "Flip Left && Right margins on EVEN pages (every other page)"
        '
        'cmdRestorePageDefaults
        '
        Me.cmdRestorePageDefaults.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRestorePageDefaults.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdRestorePageDefaults.Location = New System.Drawing.Point(256, 228)
        Me.cmdRestorePageDefaults.Name = "cmdRestorePageDefaults"
        Me.cmdRestorePageDefaults.Size = New System.Drawing.Size(128, 23)
        Me.cmdRestorePageDefaults.TabIndex = 8
        Me.cmdRestorePageDefaults.Text = "Restore Page Defaults"
        '
        'frmGenerateBook
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(423, 496)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdGenerate)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerateBook"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Generate Song List"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nudIndent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelDC1.ResumeLayout(False)
        Me.panelDC1.PerformLayout()
        Me.panelDC2.ResumeLayout(False)
        Me.panelDC2.PerformLayout()
        Me.panelDC3.ResumeLayout(False)
        Me.panelDC3.PerformLayout()
        Me.gbVersions.ResumeLayout(False)
        Me.gbVersions.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tpLayout.ResumeLayout(False)
        Me.tpLayout.PerformLayout()
        Me.tpEffects.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.tpDisplayStyle.ResumeLayout(False)
        Me.tcDisplayStyle.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.gbGrayLevels.ResumeLayout(False)
        Me.gbGrayLevels.PerformLayout()
        CType(Me.tbGrayLevelLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbGrayLevelDark, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.panelCustomColorPreview.ResumeLayout(False)
        CType(Me.ucpCCBackColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucpCCForeColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpPageTop.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.ufpURtext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ufpULtext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpPageBottom.ResumeLayout(False)
        Me.tpPage.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
