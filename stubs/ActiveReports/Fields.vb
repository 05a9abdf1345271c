' Plain stand-in for the DataDynamics.ActiveReports report engine, written for the Song List
' Generator with only the members that program calls. This file: the record fields and the page
' settings.

Namespace DataDynamics.ActiveReports

    ''' <summary>One value of the current record, set by the report's FetchData handler.</summary>
    Public Class Field
        Public Property Value As Object
    End Class

    ''' <summary>The current record's fields by name (case-insensitive).</summary>
    Public Class FieldCollection
        Private ReadOnly _byName As New Dictionary(Of String, Field)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>Adds a field; a name already there is kept as it is.</summary>
        Public Sub Add(name As String)
            If Not _byName.ContainsKey(name) Then _byName.Add(name, New Field)
        End Sub

        Default Public ReadOnly Property Item(name As String) As Field
            Get
                Dim f As Field = Nothing
                If Not _byName.TryGetValue(name, f) Then
                    Throw New ArgumentException("The report has no field named """ & name & """.", NameOf(name))
                End If
                Return f
            End Get
        End Property

        ''' <summary>The field's value as text, or Nothing when there is no such field.</summary>
        Friend Function TextOf(name As String) As String
            Dim f As Field = Nothing
            If String.IsNullOrEmpty(name) OrElse Not _byName.TryGetValue(name, f) Then Return Nothing
            If f.Value Is Nothing OrElse TypeOf f.Value Is DBNull Then Return ""
            Return Convert.ToString(f.Value)
        End Function
    End Class

    ''' <summary>Paper size and margins in inches.</summary>
    Public Class PageSettings
        Public Property PaperWidth As Single = 8.5F
        Public Property PaperHeight As Single = 11.0F
        ''' <summary>Kept for the program; this stand-in adds no binding gutter.</summary>
        Public Property Gutter As Single
        Public ReadOnly Property Margins As New PageMargins
    End Class

    ''' <summary>Page margins in inches.</summary>
    Public Class PageMargins
        Public Property Top As Single = 0.5F
        Public Property Bottom As Single = 0.5F
        Public Property Left As Single = 0.5F
        Public Property Right As Single = 0.5F
    End Class

End Namespace
