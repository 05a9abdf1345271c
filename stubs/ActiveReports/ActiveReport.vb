' Plain stand-in for the DataDynamics.ActiveReports report engine, written for the Song List
' Generator with only the members that program calls. This file: the report class's members; the
' layout file reader is in LayoutFile.vb and the page layout done by Run in ActiveReport.Run.vb.

Namespace DataDynamics.ActiveReports

    ''' <summary>
    ''' A report: sections and controls loaded from a layout file, filled record by record from
    ''' Fields in FetchData, and laid out by Run into Document.
    ''' </summary>
    Partial Public Class ActiveReport

        ''' <summary>FetchData's arguments: the handler sets EOF to False when it has put a record in Fields.</summary>
        Public Class FetchEventArgs
            Inherits EventArgs
            Public Property EOF As Boolean = True
        End Class

        ''' <summary>Raised first by Run, before any data is read.</summary>
        Public Event ReportStart As EventHandler
        ''' <summary>Raised by Run after ReportStart, for the report to add its Fields.</summary>
        Public Event DataInitialize As EventHandler
        ''' <summary>Raised by Run for each record, until the handler leaves EOF True or calls Cancel.</summary>
        Public Event FetchData(sender As Object, eArgs As FetchEventArgs)
        ''' <summary>Raised before each page is laid out; PageNumber is already the new page's.</summary>
        Public Event PageStart As EventHandler

        Private _pageNumber As Integer
        Private _cancelRequested As Boolean

        Public Sub New()
            Me.Document = New Global.DataDynamics.ActiveReports.Document.Document(Me.GetType().Name)
        End Sub

        Public ReadOnly Property Sections As New SectionCollection
        Public ReadOnly Property Fields As New FieldCollection
        Public ReadOnly Property PageSettings As New PageSettings
        ''' <summary>Width in inches of the page header and footer, and of all page columns with their spacing.</summary>
        Public Property PrintWidth As Single = 7.5F
        ''' <summary>The pages of the last Run.</summary>
        Public ReadOnly Property Document As Global.DataDynamics.ActiveReports.Document.Document

        ''' <summary>The number (from 1) of the page being laid out.</summary>
        Public ReadOnly Property PageNumber As Integer
            Get
                Return _pageNumber
            End Get
        End Property

        ''' <summary>Stops Run after the current FetchData; the pages laid out so far are kept.</summary>
        Public Sub Cancel()
            _cancelRequested = True
        End Sub

        ''' <summary>
        ''' Reads the layout from the manifest resource resourceName in type's assembly (see
        ''' LayoutFile.vb for the format), replacing any sections loaded before.
        ''' </summary>
        Public Sub LoadLayout(type As Type, resourceName As String)
            Using stream As IO.Stream = type.Assembly.GetManifestResourceStream(resourceName)
                If stream Is Nothing Then
                    Throw New ArgumentException("The assembly " & type.Assembly.GetName().Name &
                        " has no embedded report layout named """ & resourceName & """.", NameOf(resourceName))
                End If
                LayoutFile.Load(stream, Me)
            End Using
        End Sub

    End Class

End Namespace
