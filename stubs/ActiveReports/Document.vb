' Plain stand-in for the DataDynamics.ActiveReports report engine, written for the Song List
' Generator with only the members that program calls. This file: the finished document that the
' viewer and the exports draw, a list of pages of placed text, boxes and lines.

Namespace DataDynamics.ActiveReports.Document

    ''' <summary>The pages a report run produced.</summary>
    Public Class Document
        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Friend Property Name As String
        Public ReadOnly Property Printer As New Printer
        Public ReadOnly Property Pages As New List(Of Page)
    End Class

    ''' <summary>Kept for the program; this stand-in never prints to a printer.</summary>
    Public Class Printer
        Public Property PrinterName As String = ""
    End Class

    ''' <summary>One page: its paper size in inches and what is placed on it, in drawing order.</summary>
    Public Class Page
        Public Sub New(width As Single, height As Single)
            Me.Width = width
            Me.Height = height
        End Sub

        Public ReadOnly Property Width As Single
        Public ReadOnly Property Height As Single
        Public ReadOnly Property Items As New List(Of PageItem)
    End Class

    Public Enum PageItemKind
        ''' <summary>One line of text in the box Left, Top, Width, Height.</summary>
        Text
        ''' <summary>A rectangle filled with BackColor and outlined with ForeColor (either may be Transparent).</summary>
        Box
        ''' <summary>A line from (Left, Top) to (Left + Width, Top + Height) in ForeColor, LineWeight points thick.</summary>
        Line
    End Enum

    ''' <summary>Something placed on a page. Positions and sizes are in inches from the page's top-left corner.</summary>
    Public Class PageItem
        Public Kind As PageItemKind
        Public Left As Single
        Public Top As Single
        Public Width As Single
        Public Height As Single
        Public Text As String = ""
        Public Font As Font
        Public Alignment As TextAlignment
        Public ForeColor As Color = Color.Black
        Public BackColor As Color = Color.Transparent
        Public LineWeight As Single = 1.0F
        ''' <summary>Width of Text in inches, measured with Helvetica metrics (see TextMeasure).</summary>
        Public TextWidth As Single
        ''' <summary>-1 for the page header and footer, otherwise the page column (from 0) the item was laid out in.</summary>
        Public Column As Integer = -1

        ''' <summary>Where the text starts once aligned in its box.</summary>
        Public ReadOnly Property TextLeft As Single
            Get
                Select Case Alignment
                    Case TextAlignment.Center : Return Left + (Width - TextWidth) / 2
                    Case TextAlignment.Right : Return Left + Width - TextWidth
                    Case Else : Return Left
                End Select
            End Get
        End Property
    End Class

End Namespace
