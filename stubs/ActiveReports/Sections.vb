' Plain stand-in for the DataDynamics.ActiveReports report engine, written for the Song List
' Generator with only the members that program calls. This file: the report's sections.

Namespace DataDynamics.ActiveReports

    ''' <summary>
    ''' Whether a group header with a DataField is printed again at the top of each page column
    ''' while its group goes on.
    ''' </summary>
    Public Enum RepeatStyle
        None = 0
        OnColumn = 1
    End Enum

    ''' <summary>
    ''' A horizontal band of the report. Height is in inches; a section that is not Visible or has
    ''' Height 0 does not print and takes no space. Format is raised when the section is about to
    ''' be laid out, BeforePrint once its final height (grown for wrapped text) is in Height.
    ''' </summary>
    Public MustInherit Class Section
        Friend Property Name As String = ""
        Public Property Height As Single
        Public Property Visible As Boolean = True
        ''' <summary>Fill behind the whole band; Transparent (the default) fills nothing.</summary>
        Public Property BackColor As Color = Color.Transparent
        Public ReadOnly Property Controls As New ControlCollection

        Public Event Format As EventHandler
        Public Event BeforePrint As EventHandler

        Friend Sub RaiseFormat()
            RaiseEvent Format(Me, EventArgs.Empty)
        End Sub

        Friend Sub RaiseBeforePrint()
            RaiseEvent BeforePrint(Me, EventArgs.Empty)
        End Sub

        ''' <summary>True when the section prints at all.</summary>
        Friend ReadOnly Property Prints As Boolean
            Get
                Return Visible AndAlso Height > 0
            End Get
        End Property
    End Class

    ''' <summary>Printed at the top of every page, across the print width.</summary>
    Public Class PageHeader
        Inherits Section
    End Class

    ''' <summary>Printed at the bottom of every page, across the print width.</summary>
    Public Class PageFooter
        Inherits Section
    End Class

    ''' <summary>
    ''' With a DataField, printed before the first record and whenever that field's value changes
    ''' (the change of an outer group restarts the inner ones too). Without a DataField, printed at
    ''' the top of every page column.
    ''' </summary>
    Public Class GroupHeader
        Inherits Section
        Public Property DataField As String = ""
        Public Property RepeatStyle As RepeatStyle = RepeatStyle.None

        Friend ReadOnly Property IsBound As Boolean
            Get
                Return Not String.IsNullOrEmpty(DataField)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Printed when its group ends. Footers pair with headers from the inside out: the first
    ''' footer in the layout closes the last header.
    ''' </summary>
    Public Class GroupFooter
        Inherits Section
    End Class

    ''' <summary>
    ''' Printed once per record. The body of each page is split into ColumnCount page columns,
    ''' ColumnSpacing inches apart, filled top to bottom and left to right.
    ''' </summary>
    Public Class Detail
        Inherits Section
        Public Property ColumnCount As Integer = 1
        Public Property ColumnSpacing As Single
    End Class

    ''' <summary>The report's sections by name, in layout order.</summary>
    Public Class SectionCollection
        Friend ReadOnly All As New List(Of Section)

        Default Public ReadOnly Property Item(name As String) As Section
            Get
                For Each s As Section In All
                    If String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase) Then Return s
                Next
                Throw New ArgumentException("The report layout has no section named """ & name & """.", NameOf(name))
            End Get
        End Property
    End Class

End Namespace
