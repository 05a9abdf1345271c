Namespace Song_List_Generator
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenerateBook
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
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
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cbVersionLimiter As System.Windows.Forms.CheckBox
    Friend WithEvents ddlVersionsLimit As System.Windows.Forms.ComboBox
    Friend WithEvents panelDC3 As System.Windows.Forms.Panel
    Friend WithEvents panelDC2 As System.Windows.Forms.Panel
    Friend WithEvents panelDC1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ddlPresets As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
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
    Friend WithEvents rbStandardStyle As System.Windows.Forms.RadioButton
    Friend WithEvents rbBlackWhiteStyle As System.Windows.Forms.RadioButton
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cmdRestoreDefaultEffects As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGenerateBook))
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdGenerate = New System.Windows.Forms.Button
        Me.ddlSort = New System.Windows.Forms.ComboBox
        Me.cbGroupArtist = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.panelDC1 = New System.Windows.Forms.Panel
        Me.ddlDataColumn1Align = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ddlDataColumn1Field = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ddlDataColumn1Width = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.panelDC2 = New System.Windows.Forms.Panel
        Me.ddlDataColumn2Align = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ddlDataColumn2Field = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ddlDataColumn2Width = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.panelDC3 = New System.Windows.Forms.Panel
        Me.ddlDataColumn3Align = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.ddlDataColumn3Field = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.ddlDataColumn3Width = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cbUseUniqueSongs = New System.Windows.Forms.CheckBox
        Me.ddlPageColumnCount = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ddlFontSize = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ddlDataColumnCount = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ddlVersionsLimit = New System.Windows.Forms.ComboBox
        Me.cbVersionLimiter = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.ddlPresets = New System.Windows.Forms.ComboBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tpLayout = New System.Windows.Forms.TabPage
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
        Me.tpEffects = New System.Windows.Forms.TabPage
        Me.cmdRestoreDefaultEffects = New System.Windows.Forms.Button
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.tpPageTop = New System.Windows.Forms.TabPage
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
        Me.cbShowPageNumbers = New System.Windows.Forms.CheckBox
        Me.cbShowDatePrinted = New System.Windows.Forms.CheckBox
        Me.tpDisplayStyle = New System.Windows.Forms.TabPage
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.rbBlackWhiteStyle = New System.Windows.Forms.RadioButton
        Me.rbStandardStyle = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.panelDC1.SuspendLayout()
        Me.panelDC2.SuspendLayout()
        Me.panelDC3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tpLayout.SuspendLayout()
        Me.tpPage.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.tpEffects.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.tpPageTop.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.ufpURtext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ufpULtext, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpPageBottom.SuspendLayout()
        Me.tpDisplayStyle.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Sort book by"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCancel.Location = New System.Drawing.Point(344, 424)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "&Cancel"
        '
        'cmdGenerate
        '
        Me.cmdGenerate.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdGenerate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdGenerate.Location = New System.Drawing.Point(256, 424)
        Me.cmdGenerate.Name = "cmdGenerate"
        Me.cmdGenerate.Size = New System.Drawing.Size(75, 23)
        Me.cmdGenerate.TabIndex = 2
        Me.cmdGenerate.Text = "&Generate"
        '
        'ddlSort
        '
        Me.ddlSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlSort.Items.AddRange(New Object() {"Artist", "Title", "DiscID"})
        Me.ddlSort.Location = New System.Drawing.Point(96, 56)
        Me.ddlSort.Name = "ddlSort"
        Me.ddlSort.Size = New System.Drawing.Size(88, 21)
        Me.ddlSort.TabIndex = 4
        '
        'cbGroupArtist
        '
        Me.cbGroupArtist.Checked = True
        Me.cbGroupArtist.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbGroupArtist.Enabled = False
        Me.cbGroupArtist.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbGroupArtist.Location = New System.Drawing.Point(24, 80)
        Me.cbGroupArtist.Name = "cbGroupArtist"
        Me.cbGroupArtist.Size = New System.Drawing.Size(312, 24)
        Me.cbGroupArtist.TabIndex = 5
        Me.cbGroupArtist.Text = "Display Artist in Grouping Bars (instead of data column)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.panelDC1)
        Me.GroupBox1.Controls.Add(Me.panelDC2)
        Me.GroupBox1.Controls.Add(Me.panelDC3)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 200)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(392, 120)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Data Columns"
        '
        'panelDC1
        '
        Me.panelDC1.Controls.Add(Me.ddlDataColumn1Width)
        Me.panelDC1.Controls.Add(Me.ddlDataColumn1Align)
        Me.panelDC1.Controls.Add(Me.Label6)
        Me.panelDC1.Controls.Add(Me.ddlDataColumn1Field)
        Me.panelDC1.Controls.Add(Me.Label8)
        Me.panelDC1.Controls.Add(Me.Label7)
        Me.panelDC1.Location = New System.Drawing.Point(8, 24)
        Me.panelDC1.Name = "panelDC1"
        Me.panelDC1.Size = New System.Drawing.Size(112, 88)
        Me.panelDC1.TabIndex = 24
        '
        'ddlDataColumn1Align
        '
        Me.ddlDataColumn1Align.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlDataColumn1Align.Items.AddRange(New Object() {"Left", "Center", "Right"})
        Me.ddlDataColumn1Align.Location = New System.Drawing.Point(40, 32)
        Me.ddlDataColumn1Align.Name = "ddlDataColumn1Align"
        Me.ddlDataColumn1Align.Size = New System.Drawing.Size(64, 21)
        Me.ddlDataColumn1Align.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Align"
        '
        'ddlDataColumn1Field
        '
        Me.ddlDataColumn1Field.Items.AddRange(New Object() {"Artist", "Title", "DiscID", "Versions"})
        Me.ddlDataColumn1Field.Location = New System.Drawing.Point(8, 8)
        Me.ddlDataColumn1Field.Name = "ddlDataColumn1Field"
        Me.ddlDataColumn1Field.Size = New System.Drawing.Size(96, 21)
        Me.ddlDataColumn1Field.TabIndex = 8
        Me.ddlDataColumn1Field.Text = "DiscID"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(88, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 16)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "%"
        '
        'ddlDataColumn1Width
        '
        Me.ddlDataColumn1Width.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "60", "70", "80", "90", "100"})
        Me.ddlDataColumn1Width.Location = New System.Drawing.Point(48, 56)
        Me.ddlDataColumn1Width.Name = "ddlDataColumn1Width"
        Me.ddlDataColumn1Width.Size = New System.Drawing.Size(42, 21)
        Me.ddlDataColumn1Width.TabIndex = 10
        Me.ddlDataColumn1Width.Text = "50"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 16)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Width"
        '
        'panelDC2
        '
        Me.panelDC2.Controls.Add(Me.ddlDataColumn2Width)
        Me.panelDC2.Controls.Add(Me.ddlDataColumn2Align)
        Me.panelDC2.Controls.Add(Me.Label11)
        Me.panelDC2.Controls.Add(Me.ddlDataColumn2Field)
        Me.panelDC2.Controls.Add(Me.Label9)
        Me.panelDC2.Controls.Add(Me.Label10)
        Me.panelDC2.Location = New System.Drawing.Point(136, 24)
        Me.panelDC2.Name = "panelDC2"
        Me.panelDC2.Size = New System.Drawing.Size(112, 88)
        Me.panelDC2.TabIndex = 23
        '
        'ddlDataColumn2Align
        '
        Me.ddlDataColumn2Align.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlDataColumn2Align.Items.AddRange(New Object() {"Left", "Center", "Right"})
        Me.ddlDataColumn2Align.Location = New System.Drawing.Point(40, 32)
        Me.ddlDataColumn2Align.Name = "ddlDataColumn2Align"
        Me.ddlDataColumn2Align.Size = New System.Drawing.Size(64, 21)
        Me.ddlDataColumn2Align.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 16)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Align"
        '
        'ddlDataColumn2Field
        '
        Me.ddlDataColumn2Field.Items.AddRange(New Object() {"Artist", "Title", "DiscID", "Versions"})
        Me.ddlDataColumn2Field.Location = New System.Drawing.Point(8, 8)
        Me.ddlDataColumn2Field.Name = "ddlDataColumn2Field"
        Me.ddlDataColumn2Field.Size = New System.Drawing.Size(96, 21)
        Me.ddlDataColumn2Field.TabIndex = 11
        Me.ddlDataColumn2Field.Text = "DiscID"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(88, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 16)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "%"
        '
        'ddlDataColumn2Width
        '
        Me.ddlDataColumn2Width.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "60", "70", "80", "90", "100"})
        Me.ddlDataColumn2Width.Location = New System.Drawing.Point(48, 56)
        Me.ddlDataColumn2Width.Name = "ddlDataColumn2Width"
        Me.ddlDataColumn2Width.Size = New System.Drawing.Size(42, 21)
        Me.ddlDataColumn2Width.TabIndex = 13
        Me.ddlDataColumn2Width.Text = "50"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 16)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Width"
        '
        'panelDC3
        '
        Me.panelDC3.Controls.Add(Me.ddlDataColumn3Width)
        Me.panelDC3.Controls.Add(Me.ddlDataColumn3Align)
        Me.panelDC3.Controls.Add(Me.Label14)
        Me.panelDC3.Controls.Add(Me.ddlDataColumn3Field)
        Me.panelDC3.Controls.Add(Me.Label12)
        Me.panelDC3.Controls.Add(Me.Label13)
        Me.panelDC3.Location = New System.Drawing.Point(264, 24)
        Me.panelDC3.Name = "panelDC3"
        Me.panelDC3.Size = New System.Drawing.Size(112, 88)
        Me.panelDC3.TabIndex = 22
        '
        'ddlDataColumn3Align
        '
        Me.ddlDataColumn3Align.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlDataColumn3Align.Items.AddRange(New Object() {"Left", "Center", "Right"})
        Me.ddlDataColumn3Align.Location = New System.Drawing.Point(40, 32)
        Me.ddlDataColumn3Align.Name = "ddlDataColumn3Align"
        Me.ddlDataColumn3Align.Size = New System.Drawing.Size(64, 21)
        Me.ddlDataColumn3Align.TabIndex = 15
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 40)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 16)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "Align"
        '
        'ddlDataColumn3Field
        '
        Me.ddlDataColumn3Field.Items.AddRange(New Object() {"Artist", "Title", "DiscID", "Versions"})
        Me.ddlDataColumn3Field.Location = New System.Drawing.Point(8, 8)
        Me.ddlDataColumn3Field.Name = "ddlDataColumn3Field"
        Me.ddlDataColumn3Field.Size = New System.Drawing.Size(96, 21)
        Me.ddlDataColumn3Field.TabIndex = 14
        Me.ddlDataColumn3Field.Text = "DiscID"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(88, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(16, 16)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "%"
        '
        'ddlDataColumn3Width
        '
        Me.ddlDataColumn3Width.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "60", "70", "80", "90", "100"})
        Me.ddlDataColumn3Width.Location = New System.Drawing.Point(48, 56)
        Me.ddlDataColumn3Width.Name = "ddlDataColumn3Width"
        Me.ddlDataColumn3Width.Size = New System.Drawing.Size(42, 21)
        Me.ddlDataColumn3Width.TabIndex = 16
        Me.ddlDataColumn3Width.Text = "50"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 16)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Width"
        '
        'cbUseUniqueSongs
        '
        Me.cbUseUniqueSongs.Checked = True
        Me.cbUseUniqueSongs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbUseUniqueSongs.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbUseUniqueSongs.Location = New System.Drawing.Point(24, 104)
        Me.cbUseUniqueSongs.Name = "cbUseUniqueSongs"
        Me.cbUseUniqueSongs.Size = New System.Drawing.Size(360, 24)
        Me.cbUseUniqueSongs.TabIndex = 6
        Me.cbUseUniqueSongs.Text = "Combine multiple versions of songs into single line (recommended)"
        '
        'ddlPageColumnCount
        '
        Me.ddlPageColumnCount.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7"})
        Me.ddlPageColumnCount.Location = New System.Drawing.Point(136, 24)
        Me.ddlPageColumnCount.Name = "ddlPageColumnCount"
        Me.ddlPageColumnCount.Size = New System.Drawing.Size(48, 21)
        Me.ddlPageColumnCount.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(24, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 16)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Columns per page"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ddlFontSize
        '
        Me.ddlFontSize.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ddlFontSize.Location = New System.Drawing.Point(280, 24)
        Me.ddlFontSize.Name = "ddlFontSize"
        Me.ddlFontSize.Size = New System.Drawing.Size(48, 21)
        Me.ddlFontSize.TabIndex = 3
        Me.ddlFontSize.Text = "9"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(208, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 16)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Font Size"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ddlDataColumnCount
        '
        Me.ddlDataColumnCount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlDataColumnCount.Items.AddRange(New Object() {"1", "2", "3"})
        Me.ddlDataColumnCount.Location = New System.Drawing.Point(88, 200)
        Me.ddlDataColumnCount.Name = "ddlDataColumnCount"
        Me.ddlDataColumnCount.Size = New System.Drawing.Size(40, 21)
        Me.ddlDataColumnCount.TabIndex = 7
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ddlVersionsLimit)
        Me.GroupBox3.Controls.Add(Me.cbVersionLimiter)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(8, 328)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(392, 48)
        Me.GroupBox3.TabIndex = 18
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Version Limiter (applies to Versions column)"
        '
        'ddlVersionsLimit
        '
        Me.ddlVersionsLimit.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ddlVersionsLimit.Location = New System.Drawing.Point(336, 16)
        Me.ddlVersionsLimit.Name = "ddlVersionsLimit"
        Me.ddlVersionsLimit.Size = New System.Drawing.Size(40, 21)
        Me.ddlVersionsLimit.TabIndex = 18
        Me.ddlVersionsLimit.Text = "4"
        '
        'cbVersionLimiter
        '
        Me.cbVersionLimiter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbVersionLimiter.Location = New System.Drawing.Point(8, 16)
        Me.cbVersionLimiter.Name = "cbVersionLimiter"
        Me.cbVersionLimiter.Size = New System.Drawing.Size(336, 24)
        Me.cbVersionLimiter.TabIndex = 17
        Me.cbVersionLimiter.Text = "Only show quantity of versions when version quantity exceeds"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.cbUseUniqueSongs)
        Me.GroupBox4.Controls.Add(Me.ddlPageColumnCount)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.ddlFontSize)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.ddlSort)
        Me.GroupBox4.Controls.Add(Me.cbGroupArtist)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Location = New System.Drawing.Point(8, 56)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(392, 142)
        Me.GroupBox4.TabIndex = 19
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Book Options"
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.Color.Gray
        Me.Label16.Location = New System.Drawing.Point(48, 125)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(304, 14)
        Me.Label16.TabIndex = 17
        Me.Label16.Text = "(Only use with karaoke lists that contain DiscIDs )"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 16)
        Me.Label15.TabIndex = 20
        Me.Label15.Text = "Book Presets"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ddlPresets
        '
        Me.ddlPresets.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlPresets.Items.AddRange(New Object() {"Karaoke List by Artist (Large Font / Single Column)", "Karaoke List by Artist (Normal Font / 2 Columns)", "Karaoke List by Artist (Small Font / 3 Columns)", "Karaoke List by Title (Large Font / Single Column)", "Karaoke List by Title (Normal Font / 2 Columns)", "Karaoke Track Inventory (Small Font / 7 Columns)", "MP3 Music List by Artist (Normal Font / 3 Columns)", "MP3 Music List by Artist (Small Font / 4 Columns)", "MP3 Music List by Title (Normal Font / 2 Columns)"})
        Me.ddlPresets.Location = New System.Drawing.Point(88, 16)
        Me.ddlPresets.Name = "ddlPresets"
        Me.ddlPresets.Size = New System.Drawing.Size(312, 21)
        Me.ddlPresets.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpLayout)
        Me.TabControl1.Controls.Add(Me.tpPage)
        Me.TabControl1.Controls.Add(Me.tpEffects)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(416, 408)
        Me.TabControl1.TabIndex = 22
        '
        'tpLayout
        '
        Me.tpLayout.Controls.Add(Me.ddlPresets)
        Me.tpLayout.Controls.Add(Me.GroupBox4)
        Me.tpLayout.Controls.Add(Me.Label15)
        Me.tpLayout.Controls.Add(Me.ddlDataColumnCount)
        Me.tpLayout.Controls.Add(Me.GroupBox3)
        Me.tpLayout.Controls.Add(Me.GroupBox1)
        Me.tpLayout.Location = New System.Drawing.Point(4, 22)
        Me.tpLayout.Name = "tpLayout"
        Me.tpLayout.Size = New System.Drawing.Size(408, 382)
        Me.tpLayout.TabIndex = 0
        Me.tpLayout.Text = "Layout"
        '
        'tpPage
        '
        Me.tpPage.Controls.Add(Me.GroupBox5)
        Me.tpPage.Location = New System.Drawing.Point(4, 22)
        Me.tpPage.Name = "tpPage"
        Me.tpPage.Size = New System.Drawing.Size(408, 382)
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
        Me.GroupBox5.Size = New System.Drawing.Size(392, 360)
        Me.GroupBox5.TabIndex = 12
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Page Setup (in inches)"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.DimGray
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(8, 320)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(232, 32)
        Me.Label23.TabIndex = 15
        Me.Label23.Text = "Note: Some printers have margin minimums.  Remember to test print a single page first."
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
        Me.txtPageSizeHeight.TabIndex = 20
        '
        'txtPageSizeWidth
        '
        Me.txtPageSizeWidth.Location = New System.Drawing.Point(112, 16)
        Me.txtPageSizeWidth.Name = "txtPageSizeWidth"
        Me.txtPageSizeWidth.Size = New System.Drawing.Size(40, 20)
        Me.txtPageSizeWidth.TabIndex = 19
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
        Me.txtPageMarginBottom.TabIndex = 23
        '
        'txtPageMarginRight
        '
        Me.txtPageMarginRight.Location = New System.Drawing.Point(232, 40)
        Me.txtPageMarginRight.Name = "txtPageMarginRight"
        Me.txtPageMarginRight.Size = New System.Drawing.Size(40, 20)
        Me.txtPageMarginRight.TabIndex = 24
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
        Me.txtPageMarginLeft.TabIndex = 21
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
        Me.txtPageMarginTop.TabIndex = 22
        '
        'cbPageFlipEvenPageMargins
        '
        Me.cbPageFlipEvenPageMargins.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbPageFlipEvenPageMargins.Location = New System.Drawing.Point(24, 104)
        Me.cbPageFlipEvenPageMargins.Name = "cbPageFlipEvenPageMargins"
        Me.cbPageFlipEvenPageMargins.Size = New System.Drawing.Size(336, 16)
        Me.cbPageFlipEvenPageMargins.TabIndex = 25
        Me.cbPageFlipEvenPageMargins.Text = "Flip Left && Right margins on EVEN pages (every other page)"
        '
        'cmdRestorePageDefaults
        '
        Me.cmdRestorePageDefaults.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdRestorePageDefaults.Location = New System.Drawing.Point(256, 328)
        Me.cmdRestorePageDefaults.Name = "cmdRestorePageDefaults"
        Me.cmdRestorePageDefaults.Size = New System.Drawing.Size(128, 23)
        Me.cmdRestorePageDefaults.TabIndex = 28
        Me.cmdRestorePageDefaults.Text = "Restore Page Defaults"
        '
        'tpEffects
        '
        Me.tpEffects.Controls.Add(Me.cmdRestoreDefaultEffects)
        Me.tpEffects.Controls.Add(Me.TabControl2)
        Me.tpEffects.Location = New System.Drawing.Point(4, 22)
        Me.tpEffects.Name = "tpEffects"
        Me.tpEffects.Size = New System.Drawing.Size(408, 382)
        Me.tpEffects.TabIndex = 2
        Me.tpEffects.Text = "Effects"
        '
        'cmdRestoreDefaultEffects
        '
        Me.cmdRestoreDefaultEffects.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdRestoreDefaultEffects.Location = New System.Drawing.Point(272, 344)
        Me.cmdRestoreDefaultEffects.Name = "cmdRestoreDefaultEffects"
        Me.cmdRestoreDefaultEffects.Size = New System.Drawing.Size(128, 23)
        Me.cmdRestoreDefaultEffects.TabIndex = 29
        Me.cmdRestoreDefaultEffects.Text = "Restore Default Effects"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.tpDisplayStyle)
        Me.TabControl2.Controls.Add(Me.tpPageTop)
        Me.TabControl2.Controls.Add(Me.tpPageBottom)
        Me.TabControl2.Location = New System.Drawing.Point(8, 16)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(392, 320)
        Me.TabControl2.TabIndex = 1
        '
        'tpPageTop
        '
        Me.tpPageTop.BackColor = System.Drawing.SystemColors.Control
        Me.tpPageTop.Controls.Add(Me.Label26)
        Me.tpPageTop.Controls.Add(Me.cbShowBookType)
        Me.tpPageTop.Controls.Add(Me.GroupBox2)
        Me.tpPageTop.Location = New System.Drawing.Point(4, 22)
        Me.tpPageTop.Name = "tpPageTop"
        Me.tpPageTop.Size = New System.Drawing.Size(384, 294)
        Me.tpPageTop.TabIndex = 0
        Me.tpPageTop.Text = "Page Top"
        '
        'Label26
        '
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.Label26.Location = New System.Drawing.Point(40, 160)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(320, 16)
        Me.Label26.TabIndex = 15
        Me.Label26.Text = "(hiding increases room for custom messages)"
        '
        'cbShowBookType
        '
        Me.cbShowBookType.BackColor = System.Drawing.SystemColors.Control
        Me.cbShowBookType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbShowBookType.Location = New System.Drawing.Point(16, 136)
        Me.cbShowBookType.Name = "cbShowBookType"
        Me.cbShowBookType.Size = New System.Drawing.Size(352, 24)
        Me.cbShowBookType.TabIndex = 14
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
        Me.ufpURtext.AutoSize = True
        Me.ufpURtext.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.OfficeXP
        Me.ufpURtext.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.ufpURtext.Location = New System.Drawing.Point(216, 56)
        Me.ufpURtext.Name = "ufpURtext"
        Me.ufpURtext.Size = New System.Drawing.Size(136, 21)
        Me.ufpURtext.TabIndex = 16
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(192, 56)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(40, 16)
        Me.Label25.TabIndex = 15
        Me.Label25.Text = "Font"
        '
        'ufpULtext
        '
        Me.ufpULtext.AutoSize = True
        Me.ufpULtext.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.OfficeXP
        Me.ufpULtext.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.ufpULtext.Location = New System.Drawing.Point(40, 56)
        Me.ufpULtext.Name = "ufpULtext"
        Me.ufpULtext.Size = New System.Drawing.Size(136, 21)
        Me.ufpULtext.TabIndex = 14
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(16, 56)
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
        Me.txtUR.TabIndex = 13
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
        Me.txtUL.TabIndex = 11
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
        Me.tpPageBottom.Size = New System.Drawing.Size(384, 294)
        Me.tpPageBottom.TabIndex = 2
        Me.tpPageBottom.Text = "Page Bottom"
        '
        'cbShowPageNumbers
        '
        Me.cbShowPageNumbers.BackColor = System.Drawing.SystemColors.Control
        Me.cbShowPageNumbers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbShowPageNumbers.Location = New System.Drawing.Point(40, 88)
        Me.cbShowPageNumbers.Name = "cbShowPageNumbers"
        Me.cbShowPageNumbers.Size = New System.Drawing.Size(152, 24)
        Me.cbShowPageNumbers.TabIndex = 1
        Me.cbShowPageNumbers.Text = "Show Page Numbers"
        Me.cbShowPageNumbers.UseVisualStyleBackColor = False
        '
        'cbShowDatePrinted
        '
        Me.cbShowDatePrinted.BackColor = System.Drawing.SystemColors.Control
        Me.cbShowDatePrinted.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbShowDatePrinted.Location = New System.Drawing.Point(40, 40)
        Me.cbShowDatePrinted.Name = "cbShowDatePrinted"
        Me.cbShowDatePrinted.Size = New System.Drawing.Size(152, 23)
        Me.cbShowDatePrinted.TabIndex = 0
        Me.cbShowDatePrinted.Text = "Show Date Printed"
        Me.cbShowDatePrinted.UseVisualStyleBackColor = False
        '
        'tpDisplayStyle
        '
        Me.tpDisplayStyle.BackColor = System.Drawing.SystemColors.Control
        Me.tpDisplayStyle.Controls.Add(Me.Label28)
        Me.tpDisplayStyle.Controls.Add(Me.Label27)
        Me.tpDisplayStyle.Controls.Add(Me.rbBlackWhiteStyle)
        Me.tpDisplayStyle.Controls.Add(Me.rbStandardStyle)
        Me.tpDisplayStyle.Location = New System.Drawing.Point(4, 22)
        Me.tpDisplayStyle.Name = "tpDisplayStyle"
        Me.tpDisplayStyle.Size = New System.Drawing.Size(384, 294)
        Me.tpDisplayStyle.TabIndex = 1
        Me.tpDisplayStyle.Text = "Display Style"
        '
        'Label28
        '
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.Label28.Location = New System.Drawing.Point(56, 144)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(320, 16)
        Me.Label28.TabIndex = 17
        Me.Label28.Text = "(for use with inkjet and lower resolution printers)"
        '
        'Label27
        '
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.Label27.Location = New System.Drawing.Point(56, 64)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(320, 16)
        Me.Label27.TabIndex = 16
        Me.Label27.Text = "(for use with laser printers or professional printing)"
        '
        'rbBlackWhiteStyle
        '
        Me.rbBlackWhiteStyle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbBlackWhiteStyle.Location = New System.Drawing.Point(40, 120)
        Me.rbBlackWhiteStyle.Name = "rbBlackWhiteStyle"
        Me.rbBlackWhiteStyle.Size = New System.Drawing.Size(320, 24)
        Me.rbBlackWhiteStyle.TabIndex = 1
        Me.rbBlackWhiteStyle.Text = "Use Black && White Style"
        '
        'rbStandardStyle
        '
        Me.rbStandardStyle.Checked = True
        Me.rbStandardStyle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbStandardStyle.Location = New System.Drawing.Point(40, 40)
        Me.rbStandardStyle.Name = "rbStandardStyle"
        Me.rbStandardStyle.Size = New System.Drawing.Size(296, 24)
        Me.rbStandardStyle.TabIndex = 0
        Me.rbStandardStyle.TabStop = True
        Me.rbStandardStyle.Text = "Use Standard Visual Style (uses gray shading highlights)"
        '
        'frmGenerateBook
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(434, 456)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdGenerate)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmGenerateBook"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Generate Song List"
        Me.GroupBox1.ResumeLayout(False)
        Me.panelDC1.ResumeLayout(False)
        Me.panelDC2.ResumeLayout(False)
        Me.panelDC3.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tpLayout.ResumeLayout(False)
        Me.tpPage.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.tpEffects.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.tpPageTop.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.ufpURtext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ufpULtext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpPageBottom.ResumeLayout(False)
        Me.tpDisplayStyle.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
