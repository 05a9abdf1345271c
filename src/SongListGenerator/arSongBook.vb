' Builds a multi-column song listing as an unbound report fed from dvSongs. InitializeReport loads
' the layout and binds the section and control fields, and ReportStart then sizes and styles them.
' ar_DataInitialize registers four fields, which ar_FetchData fills row by row while updating
' frmMAIN's progress display and checking Cancelled. ar_FetchData and Detail_Format share
' PreviousArtist, which keeps artist grouping case-insensitive and restarts row shading for each
' artist. PageStart mirrors the margins and writes the page number for every page.
Imports DataDynamics.ActiveReports

Namespace SongListGenerator
''' <summary>
''' Song book report; the layout comes from the embedded .rpx and ReportStart then resizes and
''' restyles it from My.Settings.
''' </summary>
Public Class arSongBook
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' RM is the width of one page column, LM the indent inside it, and DCW what remains for the
    ''' data columns (RM - LM); all three are set in ReportStart.
    ''' </summary>
    Private RM, LM, DCW As Single
    ''' <summary>
    ''' Row-shading toggle used only in visual style 0; False means the next Detail row is painted
    ''' white.
    ''' </summary>
    Private AlternateLine As Boolean
    ''' <summary>
    ''' Artist of the last formatted Detail row; it is empty before the first row.
    ''' </summary>
    Private PreviousArtist As String = ""

    Public Sub New()
        MyBase.New()
        InitializeReport()
    End Sub

    Public Sub InitializeReport()
        ' The resource name includes the namespace, so the embedded layout must keep exactly this
        ' name for LoadLayout to find it.
        Me.LoadLayout(Me.GetType, "SongListGenerator.arSongBook.rpx")
        ' Sections are found by name, but the controls below are taken by position in each
        ' section's Controls collection, so the control order in the .rpx must match these casts;
        ' a reordered layout binds the wrong control or throws InvalidCastException.
        Me.PageHeader = CType(Me.Sections("PageHeader"), PageHeader)
        Me.ghLabels = CType(Me.Sections("ghLabels"), GroupHeader)
        Me.ghArtist = CType(Me.Sections("ghArtist"), GroupHeader)
        Me.Detail = CType(Me.Sections("Detail"), Detail)
        Me.GroupFooter2 = CType(Me.Sections("GroupFooter2"), GroupFooter)
        Me.GroupFooter1 = CType(Me.Sections("GroupFooter1"), GroupFooter)
        Me.PageFooter = CType(Me.Sections("PageFooter"), PageFooter)

        lblUL = CType(Me.PageHeader.Controls.Item(0), DataDynamics.ActiveReports.Label)
        lblTitle = CType(Me.PageHeader.Controls.Item(1), DataDynamics.ActiveReports.Label)
        lblUR = CType(Me.PageHeader.Controls.Item(2), DataDynamics.ActiveReports.Label)

        txtColumnLabel3 = CType(Me.ghLabels.Controls.Item(0), TextBox)
        txtColumnLabel1 = CType(Me.ghLabels.Controls.Item(1), TextBox)
        txtColumnLabel2 = CType(Me.ghLabels.Controls.Item(2), TextBox)

        txtArtist = CType(Me.ghArtist.Controls.Item(0), TextBox)
        lineArtist = CType(Me.ghArtist.Controls.Item(1), Line)

        sHider = CType(Me.Detail.Controls.Item(0), Shape)
        txtColumn1 = CType(Me.Detail.Controls.Item(1), TextBox)
        txtColumn2 = CType(Me.Detail.Controls.Item(2), TextBox)
        txtColumn3 = CType(Me.Detail.Controls.Item(3), TextBox)
        lineDetail = CType(Me.Detail.Controls.Item(4), Line)

        Label1 = CType(Me.PageFooter.Controls.Item(0), DataDynamics.ActiveReports.Label)
        lblDate = CType(Me.PageFooter.Controls.Item(1), DataDynamics.ActiveReports.Label)
        lblPage = CType(Me.PageFooter.Controls.Item(2), DataDynamics.ActiveReports.Label)
        lblOf = CType(Me.PageFooter.Controls.Item(3), DataDynamics.ActiveReports.Label)
        lblTotalPages = CType(Me.PageFooter.Controls.Item(4), TextBox)
        Label2 = CType(Me.PageFooter.Controls.Item(5), DataDynamics.ActiveReports.Label)
        lblRegister = CType(Me.PageFooter.Controls.Item(6), DataDynamics.ActiveReports.Label)
        lblRegisteredTo = CType(Me.PageFooter.Controls.Item(7), DataDynamics.ActiveReports.Label)
        linePageFooter = CType(Me.PageFooter.Controls.Item(8), Line)
    End Sub

    Private Sub arSongBook_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Any nonzero BookVisualStyle gives the contrasting style: a white title, a black artist
        ' band with white text, and visible rule lines. Style 0 uses GrayLevelDark for the title
        ' and artist band and leaves row shading to Detail_Format.
        If My.Settings.BookVisualStyle <> 0 Then
            lblTitle.BackColor = Color.White
            txtArtist.BackColor = Color.Black
            txtArtist.ForeColor = Color.White
            lineArtist.Visible = True
            lineDetail.Visible = True
            ' The label band turns white with black headings only in the contrasting style with
            ' artist grouping on.
            If My.Settings.BookUseArtistGrouping Then
                Me.ghLabels.BackColor = Color.White
                txtColumnLabel1.ForeColor = Color.Black : txtColumnLabel2.ForeColor = Color.Black : txtColumnLabel3.ForeColor = Color.Black
            End If
        Else
            ' The same setting fills R, G and B, so the result is a neutral gray, e.g. 200 gives
            ' (200, 200, 200); Color.FromArgb throws ArgumentException outside 0 to 255.
            lblTitle.BackColor = Color.FromArgb(255, My.Settings.GrayLevelDark, My.Settings.GrayLevelDark, My.Settings.GrayLevelDark)
            txtArtist.BackColor = Color.FromArgb(255, My.Settings.GrayLevelDark, My.Settings.GrayLevelDark, My.Settings.GrayLevelDark)
        End If

        Me.PageSettings.PaperWidth = My.Settings.PageSizeWidth
        Me.PageSettings.PaperHeight = My.Settings.PageSizeHeight
        Me.PageSettings.Gutter = 0
        Me.PageSettings.Margins.Top = My.Settings.PageMarginTop
        Me.PageSettings.Margins.Bottom = My.Settings.PageMarginBottom
        Me.PageSettings.Margins.Left = My.Settings.PageMarginLeft
        Me.PageSettings.Margins.Right = My.Settings.PageMarginRight
        ' Usable width is the paper width minus both side margins, with the gutter at zero; e.g.
        ' 8.5 wide with 0.5 margins gives 7.5.
        PrintWidth = My.Settings.PageSizeWidth - (My.Settings.PageMarginLeft + My.Settings.PageMarginRight)

        Detail.ColumnCount = My.Settings.BookPageColumnCount
        ' One gap of ColumnSpacing is removed between each pair of page columns and the rest is
        ' split evenly; e.g. PrintWidth 7.5, 2 columns and spacing 0.5 give RM = (7.5 - 0.5) / 2 =
        ' 3.5.
        RM = (PrintWidth - ((Detail.ColumnCount - 1) * Detail.ColumnSpacing)) / Detail.ColumnCount

        ' The indent is a percentage of RM and applies only with artist grouping on; e.g. indent
        ' 10 with RM 3.5 gives LM 0.35 and DCW 3.15.
        If My.Settings.BookDataIndent = 0 Or (My.Settings.BookUseArtistGrouping = False) Then
            LM = 0
        Else
            LM = (My.Settings.BookDataIndent * 0.01) * RM
        End If
        DCW = (RM - LM)

        ' Index 0 is unused. Each width is a percentage of DCW, so 50/30/20 on DCW 3.15 gives
        ' 1.575, 0.945 and 0.63.
        Dim ColumWidth(3) As Single
        ColumWidth(1) = (My.Settings.BookDataColumn1Width * 0.01) * DCW
        ColumWidth(2) = (My.Settings.BookDataColumn2Width * 0.01) * DCW
        ColumWidth(3) = (My.Settings.BookDataColumn3Width * 0.01) * DCW

        ' Headings and data cells share Left and Width so each heading sits over its column,
        ' packed left to right from LM; the Select Case below may move or hide them.
        txtColumnLabel1.Left = LM : txtColumnLabel1.Width = ColumWidth(1) : txtColumn1.Left = LM : txtColumn1.Width = ColumWidth(1)
        txtColumnLabel2.Left = (LM + ColumWidth(1)) : txtColumnLabel2.Width = ColumWidth(2) : txtColumn2.Left = (LM + ColumWidth(1)) : txtColumn2.Width = ColumWidth(2)
        txtColumnLabel3.Left = (LM + ColumWidth(1) + ColumWidth(2)) : txtColumnLabel3.Width = ColumWidth(3) : txtColumn3.Left = (LM + ColumWidth(1) + ColumWidth(2)) : txtColumn3.Width = ColumWidth(3)

        ' sHider spans the indent strip from the column's left edge to LM; its height is set for
        ' each row in Detail_BeforePrint, and with LM 0 it has no width.
        sHider.Left = 0 : sHider.Width = LM : sHider.Height = 0

        ' A hidden title gets width 0, so its Left is the page centre and each corner label below
        ' takes half the print width.
        If My.Settings.PageShowBookType Then
            lblTitle.Left = (PrintWidth - lblTitle.Width) / 2
        Else
            lblTitle.Width = 0 : lblTitle.Left = (PrintWidth - lblTitle.Width) / 2
        End If

        ' Each corner label is as wide as the title's left offset and lblUR sits flush right, so
        ' the three header pieces tile the print width; e.g. PrintWidth 7.5 and title width 2.5
        ' give lblUL 0 to 2.5, title 2.5 to 5.0, lblUR 5.0 to 7.5.
        lblUL.Width = lblTitle.Left : lblUR.Width = lblTitle.Left : lblUR.Left = PrintWidth - lblUR.Width : lblRegister.Left = PrintWidth - lblRegister.Width : lblRegisteredTo.Left = PrintWidth - lblRegisteredTo.Width
        linePageFooter.Width = PrintWidth
        ' The artist band and its rule span the whole page column, while lineDetail spans only the
        ' indented data area.
        txtArtist.Width = RM : lineArtist.Width = RM

        lineDetail.Left = LM : lineDetail.Width = DCW

        ' With grouping on, ghArtist breaks on the Artist field; with it off, the header is
        ' collapsed to zero height and never repeats, so it takes no space.
        If My.Settings.BookUseArtistGrouping Then
            txtArtist.Font = New Font("Arial", My.Settings.BookFontSize, FontStyle.Bold, GraphicsUnit.Point)
            Me.ghArtist.DataField = "Artist"
            Me.txtArtist.DataField = "Artist"
        Else
            txtArtist.Text = Nothing : txtArtist.Visible = False
            Me.ghArtist.DataField = Nothing : Me.ghArtist.Height = 0 : Me.ghArtist.Visible = False : Me.ghArtist.RepeatStyle = DataDynamics.ActiveReports.RepeatStyle.None
        End If

        ' Each setting is both the heading text and the DataField name, so the cells bind to the
        ' fields registered in ar_DataInitialize by that name.
        txtColumnLabel1.Text = My.Settings.BookDataColumn1Field : txtColumn1.DataField = My.Settings.BookDataColumn1Field
        txtColumnLabel2.Text = My.Settings.BookDataColumn2Field : txtColumn2.DataField = My.Settings.BookDataColumn2Field
        txtColumnLabel3.Text = My.Settings.BookDataColumn3Field : txtColumn3.DataField = My.Settings.BookDataColumn3Field

        ' Headings take the same alignment as their data cells.
        txtColumn1.Alignment = My.Settings.BookDataColumn1Align : txtColumn2.Alignment = My.Settings.BookDataColumn2Align : txtColumn3.Alignment = My.Settings.BookDataColumn3Align
        txtColumnLabel1.Alignment = My.Settings.BookDataColumn1Align : txtColumnLabel2.Alignment = My.Settings.BookDataColumn2Align : txtColumnLabel3.Alignment = My.Settings.BookDataColumn3Align

        txtColumnLabel1.Font = New Font("Arial", My.Settings.BookFontSize, FontStyle.Italic, GraphicsUnit.Point)
        txtColumnLabel2.Font = New Font("Arial", My.Settings.BookFontSize, FontStyle.Italic, GraphicsUnit.Point)
        txtColumnLabel3.Font = New Font("Arial", My.Settings.BookFontSize, FontStyle.Italic, GraphicsUnit.Point)
        txtColumn1.Font = New Font("Arial", My.Settings.BookFontSize, FontStyle.Regular, GraphicsUnit.Point)
        txtColumn2.Font = New Font("Arial", My.Settings.BookFontSize, FontStyle.Regular, GraphicsUnit.Point)
        txtColumn3.Font = New Font("Arial", My.Settings.BookFontSize, FontStyle.Regular, GraphicsUnit.Point)

        ' One setting per column turns WordWrap and MultiLine on or off together.
        txtColumn1.WordWrap = My.Settings.WordWrapCol1 : txtColumn2.WordWrap = My.Settings.WordWrapCol2 : txtColumn3.WordWrap = My.Settings.WordWrapCol3
        txtColumn1.MultiLine = My.Settings.WordWrapCol1 : txtColumn2.MultiLine = My.Settings.WordWrapCol2 : txtColumn3.MultiLine = My.Settings.WordWrapCol3


        ' With 1 data column, columns 2 and 3 are hidden and zero-sized. With 2, column 3 is
        ' hidden and column 2 moves flush to the page column's right edge, e.g. RM 3.5 minus width
        ' 0.945 gives Left 2.555. With 3, only column 3 moves flush right. Any other count keeps
        ' the packed positions.
        Select Case My.Settings.BookDataColumnCount
            Case 1
                txtColumnLabel2.Visible = False : txtColumnLabel2.Left = 0 : txtColumnLabel2.Width = 0 : txtColumn2.Visible = False : txtColumn2.Left = 0 : txtColumn2.Width = 0
                txtColumnLabel3.Visible = False : txtColumnLabel3.Left = 0 : txtColumnLabel3.Width = 0 : txtColumn3.Visible = False : txtColumn3.Left = 0 : txtColumn3.Width = 0
            Case 2
                txtColumnLabel2.Left = RM - ColumWidth(2) : txtColumn2.Left = RM - ColumWidth(2)
                txtColumnLabel3.Visible = False : txtColumnLabel3.Left = 0 : txtColumnLabel3.Width = 0 : txtColumn3.Visible = False : txtColumn3.Left = 0 : txtColumn3.Width = 0
            Case 3
                txtColumnLabel3.Left = RM - ColumWidth(3) : txtColumn3.Left = RM - ColumWidth(3)
            Case Else
                'Do Nothing
        End Select

        ' Header labels are fixed at 12 point bold; only the font family comes from settings.
        lblUL.Font = New Font(My.Settings.BookHeaderTextFontLeft, 12, FontStyle.Bold, GraphicsUnit.Point)
        lblUR.Font = New Font(My.Settings.BookHeaderTextFontRight, 12, FontStyle.Bold, GraphicsUnit.Point)

        lblTitle.Visible = My.Settings.PageShowBookType
        lblUL.Text = My.Settings.BookHeaderTextLeft : lblUR.Text = My.Settings.BookHeaderTextRight : lblTitle.Text = "Songs by " & My.Settings.BookSortByField

        If My.Settings.PageShowDatePrinted Then
            ' ToShortDateString uses the current culture's short date pattern.
            lblDate.Text = "Printed  " & Now.ToShortDateString : lblDate.Visible = True
        Else
            lblDate.Visible = False
        End If

        ' The three page-number controls are shown or hidden together; lblPage's text is written
        ' in PageStart.
        If My.Settings.PageShowPageNumbers Then
            lblPage.Visible = True : lblOf.Visible = True : lblTotalPages.Visible = True
        Else
            lblPage.Visible = False : lblOf.Visible = False : lblTotalPages.Visible = False
        End If

        lblRegisteredTo.Text = LicensedTo & " "

    End Sub

    Private Sub arSongBook_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageStart
        ' Margins swap on even pages; the else branch restores them, since page settings carry
        ' over from the previous page.
        If My.Settings.PageFlipEvenPageMargins And (Me.PageNumber Mod 2) = 0 Then
            Me.PageSettings.Margins.Left = My.Settings.PageMarginRight
            Me.PageSettings.Margins.Right = My.Settings.PageMarginLeft
        Else
            Me.PageSettings.Margins.Left = My.Settings.PageMarginLeft
            Me.PageSettings.Margins.Right = My.Settings.PageMarginRight
        End If

        ' PageNumber is the page just starting, so each page shows its own number.
        lblPage.Text = "Page  " & Me.PageNumber
    End Sub

#Region " Initialize Fields "
    ''' <summary>
    ''' These stay Nothing until InitializeReport binds them from the loaded layout; Detail is
    ''' declared WithEvents so Detail_Format and Detail_BeforePrint can handle its events.
    ''' </summary>
    Private WithEvents PageHeader As PageHeader, ghLabels As GroupHeader, ghArtist As GroupHeader, Detail As Detail, GroupFooter2 As GroupFooter, GroupFooter1 As GroupFooter, PageFooter As PageFooter
    Private lblUL, lblTitle, lblUR As DataDynamics.ActiveReports.Label
    Private txtColumnLabel3, txtColumnLabel1, txtColumnLabel2 As TextBox
    Private txtArtist As TextBox, lineArtist As Line
    Private sHider As Shape
    Private txtColumn1, txtColumn2, txtColumn3 As TextBox
    Private lineDetail As Line
    Private Label1, lblDate, lblPage, lblOf As DataDynamics.ActiveReports.Label
    Private lblTotalPages As TextBox
    Private Label2, lblRegister, lblRegisteredTo As DataDynamics.ActiveReports.Label
    Private linePageFooter As Line

    ''' <summary>
    ''' Resets the row cursor and registers the unbound fields by name; ar_FetchData reads and
    ''' writes them by these same names.
    ''' </summary>
    Private Sub ar_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        CurrentRecord = 0
        Me.Fields.Add("Title") : Me.Fields.Add("Artist") : Me.Fields.Add("DiscID") : Me.Fields.Add("Versions")
    End Sub
    Private Sub ar_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles MyBase.FetchData
        ' The progress value is the count of rows fetched so far; the DoEvents calls process
        ' pending window messages so the form repaints before Cancelled is checked.
        frmMAIN.ProgressBar1.Value = CurrentRecord : frmMAIN.ProgressBar1.Refresh() : Application.DoEvents() : Application.DoEvents()
        If Cancelled Then Me.Cancel()
        ' The cursor walks dvSongs by position, and EOF is set once it reaches Count; an empty
        ' dvSongs sets EOF on the first call, so no Detail rows are produced.
        If CurrentRecord <> dvSongs.Count Then
            Me.Fields("Title").Value = dvSongs.Item(CurrentRecord).Item("Title")
            Me.Fields("Artist").Value = dvSongs.Item(CurrentRecord).Item("Artist")
            Me.Fields("Versions").Value = dvSongs.Item(CurrentRecord).Item("Versions")
            Me.Fields("DiscID").Value = dvSongs.Item(CurrentRecord).Item("DiscID")

            ' An artist that matches the previous row's artist ignoring case takes the previous
            ' spelling, so "abba" after "ABBA" stays in the same ghArtist group and does not
            ' restart row shading. PreviousArtist is written in Detail_Format, so the comparison
            ' uses the last formatted row.
            If StrComp(CStr(Me.Fields("Artist").Value), PreviousArtist, CompareMethod.Text) = 0 Then
                Me.Fields("Artist").Value = PreviousArtist
            End If

            ' A space is appended and the length divided by 3, truncated by Int. If that count
            ' exceeds BookVersionsLimit, the field becomes the count; otherwise the trimmed value
            ' is kept. E.g. "AB CD EF" becomes 9 characters, giving 3, so with limit 2 the field
            ' shows "3".
            If My.Settings.BookVersionsLimited Then
                Me.Fields("Versions").Value += " "
                Dim temp As Integer = Int(Len(Me.Fields("Versions").Value.ToString) / 3)
                If temp > My.Settings.BookVersionsLimit Then
                    Me.Fields("Versions").Value = temp.ToString
                Else
                    Me.Fields("Versions").Value = Trim(Me.Fields("Versions").Value.ToString)
                End If
            End If

            ' Rows from index 1000 onward keep their other fields, but their Title is replaced
            ' while Licensed is False.
            If CurrentRecord >= 1000 And Not Licensed Then
                Me.Fields("Title").Value = "--- Reached Limit of Trial Version ---"
            End If

            CurrentRecord += 1 : eArgs.EOF = False
        Else
            eArgs.EOF = True
            ' Reached once, when dvSongs is exhausted.
            frmMAIN.lbl2.Text = "Applying final touches..." : frmMAIN.panelProgress.Refresh() : Application.DoEvents()
        End If
    End Sub

#End Region

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' With grouping on, a new artist resets the toggle so each artist's first row is white;
        ' with grouping off, shading alternates across the whole report.
        If Me.Fields("Artist").Value <> PreviousArtist And My.Settings.BookUseArtistGrouping Then
            AlternateLine = False
        End If

        ' Only style 0 shades rows, alternating white and GrayLevelLight and starting with white.
        If My.Settings.BookVisualStyle = 0 Then
            If AlternateLine Then
                Detail.BackColor = Color.FromArgb(255, My.Settings.GrayLevelLight, My.Settings.GrayLevelLight, My.Settings.GrayLevelLight) : AlternateLine = False
            Else
                Detail.BackColor = Color.White : AlternateLine = True
            End If
        End If
        ' Saved after the comparison, so the next Detail_Format and ar_FetchData compare against
        ' this row's artist.
        PreviousArtist = CStr(Me.Fields("Artist").Value)
    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        ' Matches sHider to the Detail row's height just before printing, so it fills the indent
        ' strip for the whole row.
        sHider.Height = Me.Detail.Height
    End Sub

End Class
End Namespace
