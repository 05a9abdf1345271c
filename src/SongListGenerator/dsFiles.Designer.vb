Namespace SongListGenerator
''' <summary>
''' Typed data set of the song list: one table, Files, whose columns Artist, Title, DiscID and
''' Versions keep that order, since frmMAIN fills and reads them by index.
''' </summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class dsFiles
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsFiles"
    End Sub

    Partial Public Class FilesDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("Files")
            Me.Columns.Add("Artist", GetType(String))
            Me.Columns.Add("Title", GetType(String))
            Me.Columns.Add("DiscID", GetType(String))
            Me.Columns.Add("Versions", GetType(String))
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As FilesRow
            Get
                Return CType(Me.Rows(index), FilesRow)
            End Get
        End Property

        Public Sub RemoveFilesRow(ByVal row As FilesRow)
            Me.Rows.Remove(row)
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FilesDataTable
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FilesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FilesRow)
        End Function
    End Class

    Partial Public Class FilesRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class
End Namespace
