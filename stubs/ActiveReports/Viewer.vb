' Plain stand-in for the DataDynamics.ActiveReports report engine, written for the Song List
' Generator with only the members that program calls. This file: the on-screen viewer.

Imports System.Windows.Forms
Imports DataDynamics.ActiveReports.Document
Imports ReportDocument = DataDynamics.ActiveReports.Document.Document

Namespace DataDynamics.ActiveReports.Viewer

    Public Enum ViewType
        Normal = 0
    End Enum

    ''' <summary>Settings the form designer sets; this stand-in keeps them without acting on them.</summary>
    Public Class ReportViewerSettings
        Public Property AllowSplitter As Boolean
        Public Property BackColor As Color = SystemColors.Control
        Public Property CurrentPage As Integer
        Public Property MultiplePageCols As Integer = 1
        Public Property MultiplePageRows As Integer = 1
        Public Property ViewType As ViewType = ViewType.Normal
    End Class

    ''' <summary>Settings the form designer sets; this stand-in shows no table of contents.</summary>
    Public Class TableOfContentsSettings
        Public Property Text As String = ""
        Public Property Width As Integer
    End Class

    ''' <summary>Settings the form designer sets; this stand-in shows no toolbar.</summary>
    Public Class ToolbarSettings
        Public Property Font As Font
        Public Property Wrappable As Boolean
    End Class

    ''' <summary>
    ''' Shows a document's pages one under the other as white sheets at their real size (96 pixels
    ''' to the inch), with scroll bars; click it to scroll with the mouse wheel.
    ''' </summary>
    Public Class Viewer
        Inherits UserControl

        ''' <summary>Screen pixels per inch of paper.</summary>
        Private Const PixelsPerInch As Single = 96.0F
        ''' <summary>Grey space around and between the pages, in inches.</summary>
        Private Const Gap As Single = 0.25F

        Private _document As New ReportDocument("")

        Public Sub New()
            DoubleBuffered = True
            ResizeRedraw = True
            AutoScroll = True
            BackColor = SystemColors.ControlDark
        End Sub

        Public ReadOnly Property ReportViewer As New ReportViewerSettings
        Public ReadOnly Property TableOfContents As New TableOfContentsSettings
        Public ReadOnly Property Toolbar As New ToolbarSettings
        Public Property TabTitleLength As Integer

        Public Property Document As ReportDocument
            Get
                Return _document
            End Get
            Set(value As ReportDocument)
                _document = If(value, New ReportDocument(""))
                Dim width As Single = 0, height As Single = Gap
                For Each page As Page In _document.Pages
                    width = Math.Max(width, page.Width)
                    height += page.Height + Gap
                Next
                AutoScrollPosition = Point.Empty
                AutoScrollMinSize = New Size(CInt((width + 2 * Gap) * PixelsPerInch), CInt(height * PixelsPerInch))
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Focus()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            g.TranslateTransform(AutoScrollPosition.X, AutoScrollPosition.Y)

            Dim visibleTop As Single = (e.ClipRectangle.Top - AutoScrollPosition.Y) / PixelsPerInch
            Dim visibleBottom As Single = (e.ClipRectangle.Bottom - AutoScrollPosition.Y) / PixelsPerInch
            Dim top As Single = Gap
            For Each page As Page In _document.Pages
                If top < visibleBottom AndAlso top + page.Height > visibleTop Then
                    Dim left As Single = Math.Max(Gap, (ClientSize.Width / PixelsPerInch - page.Width) / 2)
                    If AutoScrollMinSize.Width > ClientSize.Width Then left = Gap
                    DrawPage(g, page, left, top)
                End If
                top += page.Height + Gap
            Next
        End Sub

        ''' <summary>Pixels from inches.</summary>
        Private Shared Function Px(inches As Single) As Single
            Return inches * PixelsPerInch
        End Function

        Private Shared Function PxRect(left As Single, top As Single, width As Single, height As Single) As RectangleF
            Return New RectangleF(Px(left), Px(top), Px(width), Px(height))
        End Function

        ''' <summary>Draws a page with its top-left corner at (left, top), in inches from the scrolled origin.</summary>
        Private Sub DrawPage(g As Graphics, page As Page, left As Single, top As Single)
            g.FillRectangle(Brushes.DimGray, PxRect(left + 0.04F, top + 0.04F, page.Width, page.Height))
            g.FillRectangle(Brushes.White, PxRect(left, top, page.Width, page.Height))
            For Each item As PageItem In page.Items
                Dim x As Single = left + item.Left, y As Single = top + item.Top
                Select Case item.Kind
                    Case PageItemKind.Box
                        Dim rect As RectangleF = PxRect(x, y, item.Width, item.Height)
                        If item.BackColor.A > 0 Then
                            Using brush As New SolidBrush(item.BackColor)
                                g.FillRectangle(brush, rect)
                            End Using
                        End If
                        If item.ForeColor.A > 0 Then
                            Using pen As New Pen(item.ForeColor, 1)
                                g.DrawRectangle(pen, rect.X, rect.Y, rect.Width, rect.Height)
                            End Using
                        End If
                    Case PageItemKind.Line
                        Using pen As New Pen(item.ForeColor, Math.Max(1, Px(item.LineWeight / 72)))
                            g.DrawLine(pen, Px(x), Px(y), Px(x + item.Width), Px(y + item.Height))
                        End Using
                    Case PageItemKind.Text
                        DrawText(g, item, x, y)
                End Select
            Next
        End Sub

        ' Screen fonts, sized in pixels, by the document font they stand for.
        Private ReadOnly _screenFonts As New Dictionary(Of Font, Font)

        ''' <summary>
        ''' Screen fonts are not Helvetica, so the text is aligned in its box by GDI+ rather than at
        ''' TextLeft, and cut at the box's sides.
        ''' </summary>
        Private Sub DrawText(g As Graphics, item As PageItem, x As Single, y As Single)
            Dim key As Font = If(item.Font, SystemFonts.DefaultFont)
            Dim font As Font = Nothing
            If Not _screenFonts.TryGetValue(key, font) Then
                font = New Font(key.FontFamily, Px(key.SizeInPoints / 72), key.Style, GraphicsUnit.Pixel)
                _screenFonts.Add(key, font)
            End If
            Using format As New StringFormat(StringFormatFlags.NoWrap)
                format.Alignment = If(item.Alignment = TextAlignment.Center, StringAlignment.Center,
                                      If(item.Alignment = TextAlignment.Right, StringAlignment.Far, StringAlignment.Near))
                Using brush As New SolidBrush(item.ForeColor)
                    ' A little taller than the line, so that a screen font's descenders are not cut off.
                    g.DrawString(item.Text, font, brush, PxRect(x, y, item.Width, item.Height * 1.3F), format)
                End Using
            End Using
        End Sub
    End Class

End Namespace
