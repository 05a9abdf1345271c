' Plain stand-in for the DataDynamics.ActiveReports report engine, written for the Song List
' Generator with only the members that program calls. This file: the controls placed on sections.

Namespace DataDynamics.ActiveReports

    ''' <summary>
    ''' Horizontal text alignment. The numbers follow the program's "Left", "Center", "Right" combo
    ''' box, whose index is assigned straight to Alignment.
    ''' </summary>
    Public Enum TextAlignment
        Left = 0
        Center = 1
        Right = 2
    End Enum

    ''' <summary>
    ''' A control on a section. Left, Top, Width and Height are in inches from the section's
    ''' top-left corner; a control that is not Visible does not print.
    ''' </summary>
    Public MustInherit Class ReportControl
        Friend Property Name As String = ""
        Public Property Left As Single
        Friend Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property Visible As Boolean = True
    End Class

    ''' <summary>
    ''' A control that prints text. The text starts at the top of the box; with WordWrap it wraps
    ''' onto more lines (and the box grows), with MultiLine it also breaks at line feeds, and
    ''' otherwise it is cut to the box's width.
    ''' </summary>
    Public MustInherit Class TextControl
        Inherits ReportControl
        Public Property Text As String = ""
        Public Property Font As Font = New Font("Arial", 10.0F, FontStyle.Regular, GraphicsUnit.Point)
        Public Property Alignment As TextAlignment = TextAlignment.Left
        Public Property ForeColor As Color = Color.Black
        ''' <summary>Fill behind the box; Transparent (the default) fills nothing.</summary>
        Public Property BackColor As Color = Color.Transparent
        Public Property WordWrap As Boolean
        Public Property MultiLine As Boolean
    End Class

    ''' <summary>Fixed text, set from the layout file or by code.</summary>
    Public Class Label
        Inherits TextControl
    End Class

    ''' <summary>Text that the report fills from Fields on each record when DataField is set.</summary>
    Public Class TextBox
        Inherits TextControl
        ''' <summary>Name of the field whose value becomes Text; empty or unknown keeps Text.</summary>
        Public Property DataField As String = ""
    End Class

    ''' <summary>
    ''' A straight line from (Left, Top) to (Left + Width, Top + Height). A line that starts at or
    ''' below the bottom of its section's design height stays at the bottom when the section grows.
    ''' </summary>
    Public Class Line
        Inherits ReportControl
        Friend Property LineColor As Color = Color.Black
        ''' <summary>Thickness in points.</summary>
        Friend Property LineWeight As Single = 1.0F
    End Class

    ''' <summary>A rectangle filled with BackColor and outlined with LineColor (either may be Transparent).</summary>
    Public Class Shape
        Inherits ReportControl
        Friend Property BackColor As Color = Color.Transparent
        Friend Property LineColor As Color = Color.Transparent
    End Class

    ''' <summary>A section's controls, in the order of the layout file.</summary>
    Public Class ControlCollection
        Friend ReadOnly All As New List(Of ReportControl)

        Default Public ReadOnly Property Item(index As Integer) As ReportControl
            Get
                Return All(index)
            End Get
        End Property
    End Class

End Namespace
