' Plain stand-in for the DataDynamics.ActiveReports report engine, written for the Song List
' Generator with only the members that program calls. This file: Run, which reads the records and
' places the sections' text, boxes and lines on pages.

Imports System.Linq
Imports DataDynamics.ActiveReports.Document

Namespace DataDynamics.ActiveReports

    Partial Public Class ActiveReport

        ''' <summary>Space in inches kept between a text box's edges and its text.</summary>
        Private Const TextPadding As Single = 0.02F

        ' Where the layout is: the page being filled, its page column, and the next free height in
        ' that column (inches from the top of the paper).
        Private _page As Page
        Private _column As Integer
        Private _columnStarted As Boolean
        Private _y As Single
        Private _bodyTop As Single
        Private _bodyBottom As Single
        ' Text placed for total-page boxes, filled in once the page count is known.
        Private _totalPagesText As New List(Of PageItem)

        ''' <summary>
        ''' Raises ReportStart and DataInitialize, then FetchData until EOF or Cancel. Each record
        ''' fills the TextBoxes from Fields, prints the headers of the groups that changed and the
        ''' Detail section, page column after page column, with the page header and footer on
        ''' every page. The pages end up in Document.
        ''' </summary>
        Public Sub Run()
            _cancelRequested = False
            _pageNumber = 0
            _totalPagesText.Clear()
            Document.Pages.Clear()

            RaiseEvent ReportStart(Me, EventArgs.Empty)
            RaiseEvent DataInitialize(Me, EventArgs.Empty)

            Dim groups As List(Of GroupHeader) = Sections.All.OfType(Of GroupHeader)().ToList()
            Dim detail As Detail = Sections.All.OfType(Of Detail)().FirstOrDefault()
            Dim groupValues(groups.Count - 1) As String
            Dim firstRecord As Boolean = True

            StartPage()
            Do
                Dim args As New FetchEventArgs
                RaiseEvent FetchData(Me, args)
                If _cancelRequested OrElse args.EOF Then Exit Do
                FillTextBoxes()

                ' The outermost group whose field changed breaks, and all groups inside it with it.
                Dim breaking As New List(Of GroupHeader)
                For i As Integer = 0 To groups.Count - 1
                    If Not groups(i).IsBound Then Continue For
                    Dim value As String = If(Fields.TextOf(groups(i).DataField), "")
                    If firstRecord OrElse breaking.Count > 0 OrElse value <> groupValues(i) Then breaking.Add(groups(i))
                    groupValues(i) = value
                Next

                If Not firstRecord AndAlso breaking.Count > 0 Then
                    PrintGroupFooters(groups, groups.IndexOf(breaking(0)), False, breaking)
                End If
                Dim block As New List(Of Section)(breaking)
                If detail IsNot Nothing Then block.Add(detail)
                PrintBlock(block, breaking)
                firstRecord = False
            Loop
            If Not firstRecord AndAlso Not _cancelRequested Then
                PrintGroupFooters(groups, 0, True, groups.Where(Function(g) g.IsBound).ToList())
            End If
            FinishPage()

            For Each item As PageItem In _totalPagesText
                item.Text = Document.Pages.Count.ToString()
                item.TextWidth = TextMeasure.TextWidth(item.Text, item.Font)
            Next
        End Sub

        ''' <summary>
        ''' Prints the footers of the groups from fromLevel inwards, innermost first: bound groups
        ''' when they break, unbound ones only at the end of the report.
        ''' </summary>
        Private Sub PrintGroupFooters(groups As List(Of GroupHeader), fromLevel As Integer, endOfReport As Boolean, breaking As List(Of GroupHeader))
            Dim footers As List(Of GroupFooter) = Sections.All.OfType(Of GroupFooter)().ToList()
            For i As Integer = groups.Count - 1 To fromLevel Step -1
                If Not (groups(i).IsBound OrElse endOfReport) Then Continue For
                Dim footerIndex As Integer = groups.Count - 1 - i
                If footerIndex < footers.Count Then PrintBlock(New List(Of Section) From {footers(footerIndex)}, breaking)
            Next
        End Sub

        ''' <summary>
        ''' Places sections that belong together (a record's new group headers and its detail) in
        ''' the current page column, or at the top of the next one when they do not fit; an empty
        ''' column takes them even if they are too tall. A new column starts with its column
        ''' headers: the unbound group headers, and the bound ones with RepeatStyle OnColumn that
        ''' are not among those breaking now.
        ''' </summary>
        Private Sub PrintBlock(block As List(Of Section), breaking As List(Of GroupHeader))
            Dim parts As New List(Of Section)
            Dim heights As New List(Of Single)
            For Each section As Section In block
                If Not section.Prints Then Continue For
                section.RaiseFormat()
                If Not section.Prints Then Continue For
                parts.Add(section)
                heights.Add(GrownHeight(section))
            Next
            If parts.Count = 0 Then Return

            If _columnStarted AndAlso _y + heights.Sum() > _bodyBottom + 0.0001F Then NextColumn()
            If Not _columnStarted Then
                _columnStarted = True
                For Each header As GroupHeader In Sections.All.OfType(Of GroupHeader)()
                    If header.IsBound AndAlso (breaking.Contains(header) OrElse header.RepeatStyle <> RepeatStyle.OnColumn) Then Continue For
                    If Not header.Prints Then Continue For
                    header.RaiseFormat()
                    If header.Prints Then PlaceSection(header, GrownHeight(header), ColumnLeft(), ColumnWidth(), _column)
                Next
            End If
            For i As Integer = 0 To parts.Count - 1
                PlaceSection(parts(i), heights(i), ColumnLeft(), ColumnWidth(), _column)
            Next
        End Sub

        ''' <summary>Raises PageStart for the next page, adds the page and places its page header.</summary>
        Private Sub StartPage()
            _pageNumber += 1
            RaiseEvent PageStart(Me, EventArgs.Empty)
            _page = New Page(PageSettings.PaperWidth, PageSettings.PaperHeight)
            Document.Pages.Add(_page)

            _y = PageSettings.Margins.Top
            Dim header As PageHeader = Sections.All.OfType(Of PageHeader)().FirstOrDefault()
            If header IsNot Nothing AndAlso header.Prints Then
                header.RaiseFormat()
                If header.Prints Then PlaceSection(header, GrownHeight(header), PageSettings.Margins.Left, PrintWidth, -1)
            End If
            _bodyTop = _y

            Dim footer As PageFooter = Sections.All.OfType(Of PageFooter)().FirstOrDefault()
            Dim footerHeight As Single = If(footer IsNot Nothing AndAlso footer.Prints, GrownHeight(footer), 0)
            _bodyBottom = PageSettings.PaperHeight - PageSettings.Margins.Bottom - footerHeight
            _column = 0
            _columnStarted = False
        End Sub

        ''' <summary>Places the page footer at the bottom of the current page.</summary>
        Private Sub FinishPage()
            Dim footer As PageFooter = Sections.All.OfType(Of PageFooter)().FirstOrDefault()
            If footer Is Nothing OrElse Not footer.Prints Then Return
            footer.RaiseFormat()
            If Not footer.Prints Then Return
            Dim height As Single = GrownHeight(footer)
            _y = PageSettings.PaperHeight - PageSettings.Margins.Bottom - height
            PlaceSection(footer, height, PageSettings.Margins.Left, PrintWidth, -1)
        End Sub

        Private Sub NextColumn()
            _column += 1
            If _column >= ColumnCount() Then
                FinishPage()
                StartPage()
            Else
                _y = _bodyTop
                _columnStarted = False
            End If
        End Sub

        Private Function ColumnCount() As Integer
            Dim detail As Detail = Sections.All.OfType(Of Detail)().FirstOrDefault()
            Return If(detail Is Nothing, 1, Math.Max(1, detail.ColumnCount))
        End Function

        Private Function ColumnSpacing() As Single
            Dim detail As Detail = Sections.All.OfType(Of Detail)().FirstOrDefault()
            Return If(detail Is Nothing, 0, detail.ColumnSpacing)
        End Function

        ''' <summary>(PrintWidth - (n - 1) * ColumnSpacing) / n for n page columns.</summary>
        Private Function ColumnWidth() As Single
            Dim n As Integer = ColumnCount()
            Return (PrintWidth - (n - 1) * ColumnSpacing()) / n
        End Function

        Private Function ColumnLeft() As Single
            Return PageSettings.Margins.Left + _column * (ColumnWidth() + ColumnSpacing())
        End Function

        ''' <summary>Puts each field's value into the TextBoxes bound to it.</summary>
        Private Sub FillTextBoxes()
            For Each section As Section In Sections.All
                For Each control As ReportControl In section.Controls.All
                    Dim box As TextBox = TryCast(control, TextBox)
                    If box Is Nothing Then Continue For
                    Dim value As String = Fields.TextOf(box.DataField)
                    If value IsNot Nothing Then box.Text = value
                Next
            Next
        End Sub

        ''' <summary>The section's height once its text controls have grown to hold their lines.</summary>
        Private Function GrownHeight(section As Section) As Single
            Dim height As Single = section.Height
            For Each control As ReportControl In section.Controls.All
                Dim text As TextControl = TryCast(control, TextControl)
                If text Is Nothing OrElse Not text.Visible OrElse text.Width <= 0 Then Continue For
                height = Math.Max(height, text.Top + Math.Max(text.Height, TextLines(text).Count * TextMeasure.LineHeight(text.Font)))
            Next
            Return height
        End Function

        Private Function TextLines(text As TextControl) As List(Of String)
            Return TextMeasure.BreakLines(text.Text, text.Font, text.Width - 2 * TextPadding, text.WordWrap, text.MultiLine)
        End Function

        ''' <summary>
        ''' Raises BeforePrint with the grown height in section.Height, places the section at the
        ''' current height _y and moves _y below it. The design height is restored afterwards.
        ''' </summary>
        Private Sub PlaceSection(section As Section, height As Single, left As Single, width As Single, column As Integer)
            Dim designHeight As Single = section.Height
            section.Height = height
            section.RaiseBeforePrint()
            Dim top As Single = _y
            If section.BackColor.A > 0 Then AddBox(left, top, width, height, section.BackColor, Color.Transparent, column)

            For Each control As ReportControl In section.Controls.All
                If Not control.Visible Then Continue For
                Dim x As Single = left + control.Left
                Dim y As Single = top + control.Top
                If TypeOf control Is Shape Then
                    Dim shape As Shape = DirectCast(control, Shape)
                    If shape.Width > 0 AndAlso shape.Height > 0 Then AddBox(x, y, shape.Width, shape.Height, shape.BackColor, shape.LineColor, column)
                ElseIf TypeOf control Is Line Then
                    Dim line As Line = DirectCast(control, Line)
                    If line.Top >= designHeight Then y += height - designHeight
                    If line.Width <> 0 OrElse line.Height <> 0 Then
                        _page.Items.Add(New PageItem With {.Kind = PageItemKind.Line, .Left = x, .Top = y, .Width = line.Width, .Height = line.Height,
                                                           .ForeColor = line.LineColor, .LineWeight = line.LineWeight, .Column = column})
                    End If
                ElseIf TypeOf control Is TextControl Then
                    PlaceText(DirectCast(control, TextControl), x, y, column)
                End If
            Next

            section.Height = designHeight
            _y = top + height
        End Sub

        Private Sub PlaceText(text As TextControl, x As Single, y As Single, column As Integer)
            If text.Width <= 0 Then Return
            Dim lines As List(Of String) = TextLines(text)
            Dim lineHeight As Single = TextMeasure.LineHeight(text.Font)
            If text.BackColor.A > 0 Then
                AddBox(x, y, text.Width, Math.Max(text.Height, lines.Count * lineHeight), text.BackColor, Color.Transparent, column)
            End If
            Dim box As TextBox = TryCast(text, TextBox)
            Dim totalPages As Boolean = box IsNot Nothing AndAlso
                (String.Equals(box.Name, "lblTotalPages", StringComparison.OrdinalIgnoreCase) OrElse
                 String.Equals(box.DataField, "TotalPages", StringComparison.OrdinalIgnoreCase) OrElse
                 String.Equals(box.DataField, "PageCount", StringComparison.OrdinalIgnoreCase))

            For i As Integer = 0 To lines.Count - 1
                If lines(i) = "" AndAlso Not totalPages Then Continue For
                Dim item As New PageItem With {.Kind = PageItemKind.Text, .Left = x + TextPadding, .Top = y + i * lineHeight,
                    .Width = text.Width - 2 * TextPadding, .Height = lineHeight, .Text = lines(i), .Font = text.Font,
                    .Alignment = text.Alignment, .ForeColor = text.ForeColor, .Column = column,
                    .TextWidth = TextMeasure.TextWidth(lines(i), text.Font)}
                _page.Items.Add(item)
                If totalPages Then _totalPagesText.Add(item)
            Next
        End Sub

        Private Sub AddBox(x As Single, y As Single, width As Single, height As Single, fill As Color, outline As Color, column As Integer)
            _page.Items.Add(New PageItem With {.Kind = PageItemKind.Box, .Left = x, .Top = y, .Width = width, .Height = height,
                                               .BackColor = fill, .ForeColor = outline, .Column = column})
        End Sub

    End Class

End Namespace
