' Builds a multi-column song book report with ActiveReports, laying out its sections from the
' shared Config settings and filling it row by row from dvSongs. The constructor loads the
' designed layout and wires the section and control fields. ReportStart then sizes and styles
' those controls, and DataInitialize registers the unbound fields before FetchData pulls one row
' per call. CurrentRecord is shared between these handlers and also drives the Progress form's
' bar, which FetchData refreshes while pumping messages so a cancel can be noticed. PageStart
' mirrors the margins on alternate pages, and Detail_Format shades alternate rows.
Namespace Song_List_Generator
Public Class arSongBook
    Inherits DataDynamics.ActiveReports.ActiveReport

    Public Sub New()
        MyBase.New()
        InitializeReport()
    End Sub

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
	Private WithEvents ghLabels As DataDynamics.ActiveReports.GroupHeader = Nothing
	Private WithEvents ghArtist As DataDynamics.ActiveReports.GroupHeader = Nothing
	Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
	Private WithEvents GroupFooter2 As DataDynamics.ActiveReports.GroupFooter = Nothing
	Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter = Nothing
	Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing
	Private lblUL As DataDynamics.ActiveReports.Label = Nothing
	Private lblTitle As DataDynamics.ActiveReports.Label = Nothing
	Private lblUR As DataDynamics.ActiveReports.Label = Nothing
	Private txtColumnLabel3 As DataDynamics.ActiveReports.TextBox = Nothing
	Private txtColumnLabel1 As DataDynamics.ActiveReports.TextBox = Nothing
	Private txtColumnLabel2 As DataDynamics.ActiveReports.TextBox = Nothing
	Private txtArtist As DataDynamics.ActiveReports.TextBox = Nothing
	Private lineArtist As DataDynamics.ActiveReports.Line = Nothing
	Private txtColumn1 As DataDynamics.ActiveReports.TextBox = Nothing
	Private txtColumn2 As DataDynamics.ActiveReports.TextBox = Nothing
	Private txtColumn3 As DataDynamics.ActiveReports.TextBox = Nothing
	Private lineDetail As DataDynamics.ActiveReports.Line = Nothing
	Private Label1 As DataDynamics.ActiveReports.Label = Nothing
	Private lblDate As DataDynamics.ActiveReports.Label = Nothing
	Private lblPage As DataDynamics.ActiveReports.Label = Nothing
	Private lblPageNum As DataDynamics.ActiveReports.TextBox = Nothing
	Private lblOf As DataDynamics.ActiveReports.Label = Nothing
	Private lblTotalPages As DataDynamics.ActiveReports.TextBox = Nothing
	Private Label2 As DataDynamics.ActiveReports.Label = Nothing
	Private lblRegister As DataDynamics.ActiveReports.Label = Nothing
	Private lblRegisteredTo As DataDynamics.ActiveReports.Label = Nothing
	Private linePageFooter As DataDynamics.ActiveReports.Line = Nothing
Public RM As Single             ' width of each page column
    Public LM As Single = 0       ' our left margin
    Public AlternateLine As Boolean    ' Determine whether to use an alternating line style


    Public Sub InitializeReport()
' Loads the layout embedded under this resource name. Each control below is picked by its position
' within its section, so the section names and the control order in that layout must match these
' indexes, or a variable will point at a different control.
LoadLayout(Me.GetType, "Song_List_Generator.arSongBook.rpx")
		Me.PageHeader = Me.Sections("PageHeader")
		Me.ghLabels = Me.Sections("ghLabels")
		Me.ghArtist = Me.Sections("ghArtist")
		Me.Detail = Me.Sections("Detail")
		Me.GroupFooter2 = Me.Sections("GroupFooter2")
		Me.GroupFooter1 = Me.Sections("GroupFooter1")
		Me.PageFooter = Me.Sections("PageFooter")
		Me.lblUL = Me.PageHeader.Controls(0)
		Me.lblTitle = Me.PageHeader.Controls(1)
		Me.lblUR = Me.PageHeader.Controls(2)
		Me.txtColumnLabel3 = Me.ghLabels.Controls(0)
		Me.txtColumnLabel1 = Me.ghLabels.Controls(1)
		Me.txtColumnLabel2 = Me.ghLabels.Controls(2)
		Me.txtArtist = Me.ghArtist.Controls(0)
		Me.lineArtist = Me.ghArtist.Controls(1)
		Me.txtColumn1 = Me.Detail.Controls(0)
		Me.txtColumn2 = Me.Detail.Controls(1)
		Me.txtColumn3 = Me.Detail.Controls(2)
		Me.lineDetail = Me.Detail.Controls(3)
		Me.Label1 = Me.PageFooter.Controls(0)
		Me.lblDate = Me.PageFooter.Controls(1)
		Me.lblPage = Me.PageFooter.Controls(2)
		Me.lblPageNum = Me.PageFooter.Controls(3)
		Me.lblOf = Me.PageFooter.Controls(4)
		Me.lblTotalPages = Me.PageFooter.Controls(5)
		Me.Label2 = Me.PageFooter.Controls(6)
		Me.lblRegister = Me.PageFooter.Controls(7)
		Me.lblRegisteredTo = Me.PageFooter.Controls(8)
		Me.linePageFooter = Me.PageFooter.Controls(9)

	End Sub

    Private Sub arSongBook_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Holds the three data column widths at indexes 1 to 3, each derived as a percentage of
        ' one page column's width.
        Dim DCW(3) As Single    ' find the width of each column
#Region "Set Custom Colors"
        ' The non-standard style draws the artist header in white on black and shows the separator
        ' lines instead of the row shading that Detail_Format applies only in the standard style.
        If Config.PageUseStandardVisualStyle = False Then
            Me.lblTitle.BackColor = Color.White
            Me.txtArtist.BackColor = Color.Black
            Me.txtArtist.ForeColor = Color.White
            Me.lineArtist.Visible = True
            Me.lineDetail.Visible = True

            If Config.BookUseArtistGrouping = True Then
                Me.ghLabels.BackColor = Color.White
                Me.txtColumnLabel1.ForeColor = Color.Black
                Me.txtColumnLabel2.ForeColor = Color.Black
                Me.txtColumnLabel3.ForeColor = Color.Black
            End If
        End If
#End Region

#Region "Report Page Setup"
        PageSettings.PaperWidth = Config.PageSizeWidth
        PageSettings.PaperHeight = Config.PageSizeHeight
        ' Gutter is set to zero so the two margins alone decide the printable width computed
        ' below.
        PageSettings.Gutter = 0
        PageSettings.Margins.Top = Config.PageMarginTop
        PageSettings.Margins.Bottom = Config.PageMarginBottom
        PageSettings.Margins.Left = Config.PageMarginLeft
        PageSettings.Margins.Right = Config.PageMarginRight
#End Region

#Region "Set Up Data Fields And Columns"
        ' Printable width is the paper width minus both margins, e.g. 8.5 - (0.5 + 0.5) = 7.5.
        ' PageStart later swaps the two margins but keeps their sum, so this width stays valid on
        ' flipped pages.
        Me.PrintWidth = Config.PageSizeWidth - (Config.PageMarginLeft + Config.PageMarginRight)
        Me.Detail.ColumnCount = Config.BookPageColumnCount
        ' Each page column gets an equal share of the print width after the spacing between
        ' columns is removed: with 7.5, 3 columns and 0.25 spacing, (7.5 - 2 * 0.25) / 3 = 2.333.
        Me.RM = (Me.PrintWidth - ((Me.Detail.ColumnCount - 1) * Me.Detail.ColumnSpacing)) / Me.Detail.ColumnCount
        ' Config widths are percentages of RM, so 50 gives 0.5 * 2.333 = 1.167. The three boxes
        ' are laid side by side from the column's left edge, and each heading shares its data
        ' box's position so the two line up.
        DCW(1) = Config.BookDataColumn1Width * 0.01 * Me.RM
        DCW(2) = Config.BookDataColumn2Width * 0.01 * Me.RM
        DCW(3) = Config.BookDataColumn3Width * 0.01 * Me.RM

        Me.txtColumnLabel1.Left = 0
        Me.txtColumnLabel1.Width = DCW(1)
        Me.txtColumn1.Left = 0
        Me.txtColumn1.Width = DCW(1)

        Me.txtColumnLabel2.Left = DCW(1)
        Me.txtColumnLabel2.Width = DCW(2)
        Me.txtColumn2.Left = DCW(1)
        Me.txtColumn2.Width = DCW(2)

        Me.txtColumnLabel3.Left = DCW(1) + DCW(2)
        Me.txtColumnLabel3.Width = DCW(3)
        Me.txtColumn3.Left = DCW(1) + DCW(2)
        Me.txtColumn3.Width = DCW(3)

        ' this will center the title in the header
        ' and collapse it if the title is not supposed to print
        If Config.PageShowBookType = True Then
            ' With a print width of 7.5 and a 2.5 wide title, Left = (7.5 - 2.5) / 2 = 2.5.
            Me.lblTitle.Left = (Me.PrintWidth - Me.lblTitle.Width) / 2
        Else
            Me.lblTitle.Width = 0
            ' A zero-width title sits at the exact middle, 7.5 / 2 = 3.75, so each corner label
            ' below gets half the line.
            Me.lblTitle.Left = (Me.PrintWidth - Me.lblTitle.Width) / 2
        End If
        ' Both corner labels take the width left of the title, so they fill the two sides exactly.
        ' lblUR is then moved so that it ends at the right edge.
        Me.lblUL.Width = Me.lblTitle.Left
        Me.lblUR.Width = Me.lblTitle.Left

        Me.lblUR.Left = Me.PrintWidth - Me.lblUR.Width
        ' Footer labels are right-aligned by subtracting their own width from the printable width,
        ' and the footer line spans the full width.
        Me.lblRegister.Left = Me.PrintWidth - Me.lblRegister.Width
        Me.lblRegisteredTo.Left = Me.PrintWidth - Me.lblRegisteredTo.Width
        Me.linePageFooter.Width = Me.PrintWidth

        ' The artist header and both separator lines span a single page column, not the whole
        ' page.
        Me.txtArtist.Width = Me.RM
        Me.lineArtist.Width = Me.RM
        Me.lineDetail.Width = Me.RM
#End Region

#Region "Format Data Fields and Headers"
        ' With grouping on, the artist header is bound to the Artist field, so a new header is
        ' printed each time the Artist value changes from one record to the next.
        If Config.BookUseArtistGrouping = True Then
            txtArtist.Font = New Font("Arial", Config.BookFontSize, FontStyle.Bold, GraphicsUnit.Point)
            Me.ghArtist.DataField = "Artist"
            Me.txtArtist.DataField = "Artist"
        Else
            ' Otherwise the header is emptied, collapsed to zero height and set not to repeat, so
            ' it takes no space on the page.
            Me.txtArtist.Text = Nothing
            Me.txtArtist.Visible = False
            Me.ghArtist.DataField = Nothing
            Me.ghArtist.Height = 0
            Me.ghArtist.Visible = False
            Me.ghArtist.RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.None
        End If

        ' The configured field name serves both as the heading text and as the data binding. The
        ' unbound fields available to bind are the four added in ar_DataInitialize.
        Me.txtColumnLabel1.Text = Config.BookDataColumn1Field
        Me.txtColumn1.DataField = Config.BookDataColumn1Field

        Me.txtColumnLabel2.Text = Config.BookDataColumn2Field
        Me.txtColumn2.DataField = Config.BookDataColumn2Field

        Me.txtColumnLabel3.Text = Config.BookDataColumn3Field
        Me.txtColumn3.DataField = Config.BookDataColumn3Field

        Me.txtColumn1.Alignment = Config.BookDataColumn1Align
        Me.txtColumn2.Alignment = Config.BookDataColumn2Align
        Me.txtColumn3.Alignment = Config.BookDataColumn3Align

        ' Headings take the same alignment as their data, so each heading sits over its values.
        Me.txtColumnLabel1.Alignment = Config.BookDataColumn1Align
        Me.txtColumnLabel2.Alignment = Config.BookDataColumn2Align
        Me.txtColumnLabel3.Alignment = Config.BookDataColumn3Align

        txtColumnLabel1.Font = New Font("Arial", Config.BookFontSize, FontStyle.Italic, GraphicsUnit.Point)
        txtColumnLabel2.Font = New Font("Arial", Config.BookFontSize, FontStyle.Italic, GraphicsUnit.Point)
        txtColumnLabel3.Font = New Font("Arial", Config.BookFontSize, FontStyle.Italic, GraphicsUnit.Point)

        txtColumn1.Font = New Font("Arial", Config.BookFontSize, FontStyle.Regular, GraphicsUnit.Point)
        txtColumn2.Font = New Font("Arial", Config.BookFontSize, FontStyle.Regular, GraphicsUnit.Point)
        txtColumn3.Font = New Font("Arial", Config.BookFontSize, FontStyle.Regular, GraphicsUnit.Point)

        ' Columns past the configured count are hidden and shrunk to nothing. The last visible
        ' column is then moved to the right edge of the page column. For example, with RM 2.333
        ' and column 2 at 30%, it starts at 2.333 - 0.7 = 1.633, so any unused percentage becomes
        ' a gap before it. Other counts leave the side-by-side layout unchanged.
        Select Case Config.BookDataColumnCount
            Case 1
                Me.txtColumnLabel2.Visible = False
                Me.txtColumnLabel2.Left = 0
                Me.txtColumnLabel2.Width = 0
                Me.txtColumn2.Visible = False
                Me.txtColumn2.Left = 0
                Me.txtColumn2.Width = 0

                Me.txtColumnLabel3.Visible = False
                Me.txtColumnLabel3.Left = 0
                Me.txtColumnLabel3.Width = 0
                Me.txtColumn3.Visible = False
                Me.txtColumn3.Left = 0
                Me.txtColumn3.Width = 0

            Case 2
                Me.txtColumnLabel2.Left = Me.RM - DCW(2)
                Me.txtColumn2.Left = Me.RM - DCW(2)

                Me.txtColumnLabel3.Visible = False
                Me.txtColumnLabel3.Left = 0
                Me.txtColumnLabel3.Width = 0
                Me.txtColumn3.Visible = False
                Me.txtColumn3.Left = 0
                Me.txtColumn3.Width = 0

            Case 3
                Me.txtColumnLabel3.Left = Me.RM - DCW(3)
                Me.txtColumn3.Left = Me.RM - DCW(3)

        End Select
#End Region

#Region "Finished Up Labels"
        ' Corner labels use the configured font names at a fixed 12 point bold, independent of
        ' BookFontSize.
        Me.lblUL.Font = New Font(Config.PageULFontName, 12, FontStyle.Bold, GraphicsUnit.Point)
        Me.lblUR.Font = New Font(Config.PageURFontName, 12, FontStyle.Bold, GraphicsUnit.Point)

        Me.lblTitle.Visible = Config.PageShowBookType
        Me.lblUL.Text = Config.CustomMessageLEFT
        Me.lblUR.Text = Config.CustomMessageRIGHT
        Me.lblTitle.Text = "Songs by " & Config.BookSortByField

        If Config.PageShowDatePrinted = True Then
            ' The date uses the current culture's short date format.
            Me.lblDate.Text = "Printed " & Now.ToShortDateString
            Me.lblDate.Visible = True
        Else
            Me.lblDate.Visible = False
        End If

        If Config.PageShowPageNumbers = True Then
            Me.lblPage.Visible = True
            Me.lblPageNum.Visible = True
            Me.lblOf.Visible = True
            Me.lblTotalPages.Visible = True
        Else
            Me.lblPage.Visible = False
            Me.lblPageNum.Visible = False
            Me.lblOf.Visible = False
            Me.lblTotalPages.Visible = False
        End If
        Me.lblRegisteredTo.Text = LicensedTo & " "
#End Region

    End Sub

    Private Sub arSongBook_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageStart
        ' Swaps the left and right margins when PageNumber + 1 is even, e.g. PageNumber 1 gives 2
        ' Mod 2 = 0. The Else branch restores the configured margins, so a swap never carries over
        ' onto the next page.
        If Config.PageFlipEvenPageMargins = True And (PageNumber + 1) Mod 2 = 0 Then

            Me.PageSettings.Margins.Left = Config.PageMarginRight
            Me.PageSettings.Margins.Right = Config.PageMarginLeft
        Else
            Me.PageSettings.Margins.Left = Config.PageMarginLeft
            Me.PageSettings.Margins.Right = Config.PageMarginRight
        End If
    End Sub

    ''' <summary>
    ''' Resets the shared row index so FetchData starts from the first dvSongs row, and registers
    ''' the four unbound fields that the text boxes and ghArtist bind to by name.
    ''' </summary>
    Private Sub ar_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        CurrentRecord = 0
        Me.Fields.Add("Title")
        Me.Fields.Add("Artist")
        Me.Fields.Add("DiscID")
        Me.Fields.Add("Versions")
    End Sub

    ''' <summary>
    ''' Called once per record. It copies row CurrentRecord of dvSongs into the fields, advances the
    ''' index and reports EOF False, until the index equals dvSongs.Count, when it reports EOF True.
    ''' An empty view therefore ends the report on the first call.
    ''' </summary>
    Private Sub ar_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData
        ' The bar's position is the number of rows fetched so far. DoEvents lets the Progress form
        ' repaint and handle its cancel button, which is how Cancelled can change during the run.
        Progress.ProgressBar1.Value = CurrentRecord
        Progress.ProgressBar1.Refresh()
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.DoEvents()

        If Cancelled Then
            Cancel() 'Cancel the report
        End If
        If CurrentRecord <> dvSongs.Count Then
            Me.Fields("Title").Value = dvSongs.Item(CurrentRecord)("Title")
            Me.Fields("Artist").Value = dvSongs.Item(CurrentRecord)("Artist")
            Me.Fields("Versions").Value = dvSongs.Item(CurrentRecord)("Versions")
            Me.Fields("DiscID").Value = dvSongs.Item(CurrentRecord)("DiscID")

            ' Versions is treated as entries three characters apart. Appending a space makes n
            ' two-character codes separated by single spaces exactly 3n long, e.g. "A1 B2 C3 " is
            ' 9 characters, giving 3.
            If Config.BookLimitVersions = True Then
                Dim VersionCount As Integer
                Me.Fields("Versions").Value += " "
                VersionCount = Int(Len(Me.Fields("Versions").Value.ToString) / 3)

                ' More versions than the limit are replaced by their count as text. Otherwise the
                ' appended space is trimmed off again.
                If VersionCount > Config.BookVersionsLimit Then
                    Me.Fields("Versions").Value = VersionCount.ToString
                Else
                    Me.Fields("Versions").Value = Trim(Me.Fields("Versions").Value.ToString)
                End If

            End If

            ' From index 1000 on (the 1001st record), when Licensed is False, the title is
            ' replaced by a fixed message while the other fields keep their values.
            If CurrentRecord >= 1000 And Licensed = False Then Me.Fields("Title").Value = "--- Reached Limit of Trial Version ---"
            CurrentRecord += 1
            eArgs.EOF = False
        Else
            ' After the last record the cancel button is disabled and the labels are changed,
            ' since rendering continues after fetching ends.
            eArgs.EOF = True
            Progress.lbl1.Text = "Applying final touches..."
            Progress.lbl2.Text = "Please Wait..."
            Progress.cmdCancel.Enabled = False
            Progress.Refresh()
            System.Windows.Forms.Application.DoEvents()

        End If
    End Sub

    ''' <summary>
    ''' In the standard style, alternates White and WhiteSmoke for each formatted detail row.
    ''' AlternateLine starts False, so the first row is White, and it keeps its value across the
    ''' whole run.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        If Config.PageUseStandardVisualStyle Then
            If AlternateLine = True Then
                Detail.BackColor = Color.WhiteSmoke
                AlternateLine = False
            Else
                Detail.BackColor = Color.White
                AlternateLine = True
            End If
        End If
    End Sub

End Class
End Namespace
