' Stand-in for the outside library Infragistics.Win (namespace Infragistics.Win.UltraWinGrid),
' written for Song List Generator: the UltraGrid with only the members the program uses, built on
' the WinForms DataGridView.

Namespace Infragistics.Win.UltraWinGrid

    Public Enum AllowAddNew
        No = 1
    End Enum

    Public Enum AllowColMoving
        WithinBand = 1
    End Enum

    Public Enum AllowColSizing
        Free = 1
    End Enum

    Public Enum CellClickAction
        RowSelect = 1
    End Enum

    Public Enum ColumnAutoSizeMode
        AllRowsInBand = 1
    End Enum

    Public Enum RowConnectorStyle
        None = 1
    End Enum

    Public Enum RowSizing
        Fixed = 1
    End Enum

    Public Enum ScrollBounds
        ScrollToLastItem = 1
    End Enum

    Public Enum ScrollStyle
        Immediate = 1
    End Enum

    Public Enum SelectType
        None = 1
        SingleAutoDrag = 2
    End Enum

    Public Enum TabNavigation
        NextControl = 1
    End Enum

    Public Enum ViewStyle
        SingleBand = 1
    End Enum

    Public Class AfterSelectChangeEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' A read-only grid showing the rows of a bound DataView (or DataTable). Whole rows are
    ''' selected; several at a time unless DisplayLayout.Override.SelectTypeRow is None, which
    ''' turns selection off. Rows(i).Cells(j) reaches column j by index, hidden or not.
    ''' </summary>
    Public Class UltraGrid
        Inherits DataGridView

        Private ReadOnly _layout As UltraGridLayout
        Private ReadOnly _selected As Selected
        Private _summarySuspendCount As Integer
        Private _freshBinding As Boolean
        Private _boundList As ComponentModel.IBindingList

        ''' <summary>Raised whenever the set of selected rows changes.</summary>
        Public Event AfterSelectChange As EventHandler(Of AfterSelectChangeEventArgs)

        Public Sub New()
            _layout = New UltraGridLayout(Me)
            _selected = New Selected(Me)
            Me.ReadOnly = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            MultiSelect = True
            RowHeadersVisible = False
            AutoGenerateColumns = True
            AddHandler VerticalScrollBar.VisibleChanged, Sub() FitColumns()
        End Sub

        Public ReadOnly Property DisplayLayout As UltraGridLayout
            Get
                Return _layout
            End Get
        End Property

        Public ReadOnly Property Selected As Selected
            Get
                Return _selected
            End Get
        End Property

        ''' <summary>Binds the grid to DataSource afresh: columns are made again, all shown, and
        ''' no row is selected. Right after DataSource was set the binding is already fresh.</summary>
        Public Sub DataBind()
            If Not _freshBinding Then
                Dim source As Object = DataSource
                DataSource = Nothing
                DataSource = source
            End If
            _freshBinding = False
            ApplyLayout()
            ClearSelection()
        End Sub

        Protected Overrides Sub OnDataSourceChanged(e As EventArgs)
            MyBase.OnDataSourceChanged(e)
            _freshBinding = True
            If _boundList IsNot Nothing Then RemoveHandler _boundList.ListChanged, AddressOf OnBoundListChanged
            _boundList = TryCast(DataSource, ComponentModel.IBindingList)
            If _boundList IsNot Nothing Then AddHandler _boundList.ListChanged, AddressOf OnBoundListChanged
        End Sub

        ''' <summary>
        ''' Mono's DataGridView selects the current row again when the bound list resets, as
        ''' DataTable.AcceptChanges makes it do. This handler runs after the grid's, so a reset
        ''' leaves nothing selected, as a fresh binding does.
        ''' </summary>
        Private Sub OnBoundListChanged(sender As Object, e As ComponentModel.ListChangedEventArgs)
            If e.ListChangedType = ComponentModel.ListChangedType.Reset Then ClearSelection()
        End Sub

        ''' <summary>
        ''' Deletes the selected rows from the bound data (DataRowView.Delete), so they leave the
        ''' DataView and the DataTable behind it. Nothing is selected afterwards.
        ''' </summary>
        Public Sub DeleteSelectedRows()
            Dim boundItems As New List(Of DataRowView)
            Dim unboundRows As New List(Of DataGridViewRow)
            For Each row As DataGridViewRow In SelectedRows
                Dim item As DataRowView = TryCast(row.DataBoundItem, DataRowView)
                If item IsNot Nothing Then
                    boundItems.Add(item)
                ElseIf DataSource Is Nothing AndAlso Not row.IsNewRow Then
                    unboundRows.Add(row)
                End If
            Next
            ' Cleared first: the grid is then spared updating its selection row by row, and does
            ' not select the row that moves up into a deleted one's place.
            ClearSelection()
            For Each item As DataRowView In boundItems
                item.Delete()
            Next
            For Each row As DataGridViewRow In unboundRows
                Rows.Remove(row)
            Next
            ClearSelection()
        End Sub

        ''' <summary>
        ''' This grid draws no summary rows, so there is nothing to hold back; the calls only count
        ''' how deep the caller has suspended.
        ''' </summary>
        Public Sub SuspendSummaryUpdates()
            _summarySuspendCount += 1
        End Sub

        ''' <summary>Ends one SuspendSummaryUpdates; on the last one, True repaints the grid.</summary>
        Public Sub ResumeSummaryUpdates(recalculatePendingSummaries As Boolean)
            If _summarySuspendCount > 0 Then _summarySuspendCount -= 1
            If _summarySuspendCount = 0 AndAlso recalculatePendingSummaries Then Invalidate()
        End Sub

        Protected Overrides Sub OnDataBindingComplete(e As DataGridViewBindingCompleteEventArgs)
            MyBase.OnDataBindingComplete(e)
            ' A fresh binding starts with nothing selected.
            If e.ListChangedType = ComponentModel.ListChangedType.Reset Then ClearSelection()
        End Sub

        Protected Overrides Sub OnSelectionChanged(e As EventArgs)
            If _layout.Override.SelectTypeRow = SelectType.None AndAlso SelectedRows.Count > 0 Then
                ClearSelection()   ' raises SelectionChanged again, with nothing selected
                Return
            End If
            MyBase.OnSelectionChanged(e)
            RaiseEvent AfterSelectChange(Me, New AfterSelectChangeEventArgs())
        End Sub

        ''' <summary>Carries the DisplayLayout settings over to the DataGridView.</summary>
        Friend Sub ApplyLayout()
            Dim over As UltraGridOverride = _layout.Override

            Dim look As Appearance = _layout.Appearance
            If look IsNot Nothing Then
                If Not look.BackColor.IsEmpty Then
                    BackgroundColor = look.BackColor
                    DefaultCellStyle.BackColor = look.BackColor
                End If
                If Not look.ForeColor.IsEmpty Then DefaultCellStyle.ForeColor = look.ForeColor
            End If

            look = over.HeaderAppearance
            If look IsNot Nothing Then
                EnableHeadersVisualStyles = False
                Dim style As DataGridViewCellStyle = ColumnHeadersDefaultCellStyle
                If Not look.BackColor.IsEmpty Then style.BackColor = look.BackColor
                If Not look.ForeColor.IsEmpty Then style.ForeColor = look.ForeColor
                If look.FontData.IsSet Then style.Font = look.FontData.ApplyTo(Font)
                If look.TextHAlign = HAlign.Left Then style.Alignment = DataGridViewContentAlignment.MiddleLeft
            End If

            look = over.RowAlternateAppearance
            If look IsNot Nothing AndAlso Not look.BackColor.IsEmpty Then
                AlternatingRowsDefaultCellStyle.BackColor = look.BackColor
            End If

            look = over.SelectedRowAppearance
            If look IsNot Nothing Then
                If Not look.BackColor.IsEmpty Then DefaultCellStyle.SelectionBackColor = look.BackColor
                If Not look.ForeColor.IsEmpty Then DefaultCellStyle.SelectionForeColor = look.ForeColor
            End If

            BorderStyle = If(_layout.BorderStyle = UIElementBorderStyle.None,
                             System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            RowHeadersVisible = over.RowSelectors <> DefaultableBoolean.False
            AllowUserToOrderColumns = over.AllowColMoving = AllowColMoving.WithinBand

            If over.SelectTypeRow = SelectType.None Then
                MultiSelect = False
                ClearSelection()
            Else
                MultiSelect = True
            End If
            FitColumns()
        End Sub

        ''' <summary>
        ''' With DisplayLayout.AutoFitColumns, stretches or shrinks the shown columns, keeping their
        ''' proportions, so together they fill the grid's width.
        ''' </summary>
        Friend Sub FitColumns()
            If Not _layout.AutoFitColumns Then Return
            Dim shown As New List(Of DataGridViewColumn)
            Dim total As Integer = 0
            For Each column As DataGridViewColumn In Columns
                If column.Visible Then
                    shown.Add(column)
                    total += column.Width
                End If
            Next
            If shown.Count = 0 OrElse total = 0 Then Return
            Dim room As Integer = ClientSize.Width - If(RowHeadersVisible, RowHeadersWidth, 0)
            If VerticalScrollBar.Visible Then room -= VerticalScrollBar.Width
            Dim used As Integer = 0
            For i As Integer = 0 To shown.Count - 1
                Dim width As Integer
                If i = shown.Count - 1 Then
                    width = room - used
                Else
                    width = CInt(CLng(shown(i).Width) * room \ total)
                End If
                width = Math.Max(shown(i).MinimumWidth, width)
                shown(i).Width = width
                used += width
            Next
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            FitColumns()
        End Sub

        ''' <summary>Column headers and selected rows get the vertical gradient of their Appearance.</summary>
        Protected Overrides Sub OnCellPainting(e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            If e.Handled Then Return
            Dim look As Appearance = Nothing
            Dim parts As DataGridViewPaintParts = DataGridViewPaintParts.All And Not DataGridViewPaintParts.Background
            If e.RowIndex = -1 AndAlso e.ColumnIndex >= 0 Then
                look = _layout.Override.HeaderAppearance
            ElseIf e.RowIndex >= 0 AndAlso (e.State And DataGridViewElementStates.Selected) <> 0 Then
                look = _layout.Override.SelectedRowAppearance
                parts = parts And Not DataGridViewPaintParts.SelectionBackground
            End If
            If look Is Nothing OrElse Not look.PaintGradient(e.Graphics, e.CellBounds) Then Return
            e.Paint(e.CellBounds, parts)
            e.Handled = True
        End Sub
    End Class

    ''' <summary>What is selected in a grid.</summary>
    Public Class Selected
        Private ReadOnly _grid As UltraGrid

        Friend Sub New(grid As UltraGrid)
            _grid = grid
        End Sub

        Public ReadOnly Property Rows As DataGridViewSelectedRowCollection
            Get
                Return _grid.SelectedRows
            End Get
        End Property
    End Class

    ''' <summary>The grid's layout settings; the ones with a visible effect are applied at once.</summary>
    Public Class UltraGridLayout
        Private ReadOnly _grid As UltraGrid
        Private _appearance As Appearance
        Private _autoFitColumns As Boolean
        Private _borderStyle As UIElementBorderStyle

        Friend Sub New(grid As UltraGrid)
            _grid = grid
            Override = New UltraGridOverride(grid)
            Bands = New BandsCollection(grid)
        End Sub

        Public ReadOnly Property Override As UltraGridOverride
        Public ReadOnly Property Bands As BandsCollection

        Public Property Appearance As Appearance
            Get
                Return _appearance
            End Get
            Set(value As Appearance)
                _appearance = value
                _grid.ApplyLayout()
            End Set
        End Property

        Public Property AutoFitColumns As Boolean
            Get
                Return _autoFitColumns
            End Get
            Set(value As Boolean)
                _autoFitColumns = value
                _grid.ApplyLayout()
            End Set
        End Property

        Public Property BorderStyle As UIElementBorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As UIElementBorderStyle)
                _borderStyle = value
                _grid.ApplyLayout()
            End Set
        End Property

        ' Stored only: this grid has one band, one scroll region and no row connectors.
        Public Property MaxRowScrollRegions As Integer
        Public Property RowConnectorColor As Color = Color.Empty
        Public Property RowConnectorStyle As RowConnectorStyle
        Public Property ScrollBounds As ScrollBounds
        Public Property ScrollStyle As ScrollStyle
        Public Property TabNavigation As TabNavigation
        Public Property ViewStyle As ViewStyle
    End Class

    ''' <summary>Default behaviour and looks of the grid's rows, headers and cells.</summary>
    Public Class UltraGridOverride
        Private ReadOnly _grid As UltraGrid
        Private _selectTypeRow As SelectType
        Private _rowSelectors As DefaultableBoolean
        Private _allowColMoving As AllowColMoving
        Private _headerAppearance As Appearance
        Private _rowAlternateAppearance As Appearance
        Private _selectedRowAppearance As Appearance

        Friend Sub New(grid As UltraGrid)
            _grid = grid
        End Sub

        ''' <summary>None: rows cannot be selected. Any other value: whole rows, several at once.</summary>
        Public Property SelectTypeRow As SelectType
            Get
                Return _selectTypeRow
            End Get
            Set(value As SelectType)
                _selectTypeRow = value
                _grid.ApplyLayout()
            End Set
        End Property

        ''' <summary>False hides the row header column.</summary>
        Public Property RowSelectors As DefaultableBoolean
            Get
                Return _rowSelectors
            End Get
            Set(value As DefaultableBoolean)
                _rowSelectors = value
                _grid.ApplyLayout()
            End Set
        End Property

        ''' <summary>WithinBand lets the user drag columns into another order.</summary>
        Public Property AllowColMoving As AllowColMoving
            Get
                Return _allowColMoving
            End Get
            Set(value As AllowColMoving)
                _allowColMoving = value
                _grid.ApplyLayout()
            End Set
        End Property

        Public Property HeaderAppearance As Appearance
            Get
                Return _headerAppearance
            End Get
            Set(value As Appearance)
                _headerAppearance = value
                _grid.ApplyLayout()
            End Set
        End Property

        Public Property RowAlternateAppearance As Appearance
            Get
                Return _rowAlternateAppearance
            End Get
            Set(value As Appearance)
                _rowAlternateAppearance = value
                _grid.ApplyLayout()
            End Set
        End Property

        Public Property SelectedRowAppearance As Appearance
            Get
                Return _selectedRowAppearance
            End Get
            Set(value As Appearance)
                _selectedRowAppearance = value
                _grid.ApplyLayout()
            End Set
        End Property

        ' Stored only: the grid is always read-only with no add row, rows are always selected
        ' whole, and there are no cards, row selectors or user row sizing to style.
        Public Property AllowAddNew As AllowAddNew
        Public Property AllowColSizing As AllowColSizing
        Public Property AllowDelete As DefaultableBoolean
        Public Property AllowRowFiltering As DefaultableBoolean
        Public Property AllowUpdate As DefaultableBoolean
        Public Property CardAreaAppearance As Appearance
        Public Property CellClickAction As CellClickAction
        Public Property ColumnAutoSizeMode As ColumnAutoSizeMode
        Public Property RowSelectorAppearance As Appearance
        Public Property RowSizing As RowSizing
        Public Property SelectTypeCell As SelectType
        Public Property SelectTypeCol As SelectType
    End Class

    ''' <summary>The grid's bands. A DataView gives a single band, number 0.</summary>
    Public Class BandsCollection
        Private ReadOnly _grid As UltraGrid

        Friend Sub New(grid As UltraGrid)
            _grid = grid
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As UltraGridBand
            Get
                If index <> 0 Then Throw New ArgumentOutOfRangeException(NameOf(index), "This grid has only band 0.")
                Return New UltraGridBand(_grid)
            End Get
        End Property
    End Class

    Public Class UltraGridBand
        Friend Sub New(grid As UltraGrid)
            Columns = New ColumnsCollection(grid)
        End Sub

        Public ReadOnly Property Columns As ColumnsCollection
    End Class

    ''' <summary>The band's columns, by index in the bound data's column order.</summary>
    Public Class ColumnsCollection
        Private ReadOnly _grid As UltraGrid

        Friend Sub New(grid As UltraGrid)
            _grid = grid
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As UltraGridColumn
            Get
                Return New UltraGridColumn(_grid.Columns(index))
            End Get
        End Property
    End Class

    Public Class UltraGridColumn
        Private ReadOnly _column As DataGridViewColumn

        Friend Sub New(column As DataGridViewColumn)
            _column = column
        End Sub

        Public Property Hidden As Boolean
            Get
                Return Not _column.Visible
            End Get
            Set(value As Boolean)
                _column.Visible = Not value
                DirectCast(_column.DataGridView, UltraGrid).FitColumns()
            End Set
        End Property
    End Class

End Namespace
