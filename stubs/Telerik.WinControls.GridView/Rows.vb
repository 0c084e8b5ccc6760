' Stand-in for Telerik UI for WinForms grid (not served by any registry): rows, cells and their collections.
Imports System.Collections.ObjectModel

Namespace Telerik.WinControls.UI

    ''' <summary>One row of a grid: a data row (bound item or own values) or a row the grid adds itself.</summary>
    Public MustInherit Class GridViewRowInfo
        ''' <summary>
        ''' Rows, cells and row collections here keep no grid logic of their own and hand value
        ''' reads, writes, adds and removals to their GridViewTemplate, falling back to the row's
        ''' own Values dictionary when there is no template. The new row and the filter row always
        ''' keep their values locally, and a filter value is also passed to the template's
        ''' ApplyFilterCell. A summary row works out its text from its summary item over its source
        ''' rows. Each read of GridViewRowCollection first calls the template's EnsureRows.
        ''' </summary>
        Private _cells As GridViewCellInfoCollection
        Private _height As Integer = -1
        Private _isVisible As Boolean = True
        Friend ReadOnly Values As New Dictionary(Of GridViewColumn, Object)
        Friend CachedIndex As Integer = -1

        Protected Sub New(template As GridViewTemplate, dataBoundItem As Object)
            ViewTemplate = template
            Me.DataBoundItem = dataBoundItem
        End Sub

        Public ReadOnly Property ViewTemplate As GridViewTemplate
        Public ReadOnly Property DataBoundItem As Object
        Public Property Tag As Object

        Public ReadOnly Property Cells As GridViewCellInfoCollection
            Get
                If _cells Is Nothing Then _cells = New GridViewCellInfoCollection(Me)
                Return _cells
            End Get
        End Property

        ''' <summary>The index in the template's Rows; -1 for rows the grid adds itself.</summary>
        Public Overridable ReadOnly Property Index As Integer
            Get
                If ViewTemplate Is Nothing Then Return -1
                Return ViewTemplate.Rows.IndexOf(Me)
            End Get
        End Property

        Public Property Height As Integer
            Get
                If _height > 0 Then Return _height
                Return If(ViewTemplate IsNot Nothing AndAlso ViewTemplate.Owner IsNot Nothing, ViewTemplate.Owner.TableElement.RowHeight, 24)
            End Get
            Set(value As Integer)
                _height = value
                If ViewTemplate IsNot Nothing AndAlso ViewTemplate.Owner IsNot Nothing Then ViewTemplate.Owner.OnRowLookChanged(Me)
            End Set
        End Property

        Friend ReadOnly Property HasOwnHeight As Boolean
            Get
                Return _height > 0
            End Get
        End Property

        Public Property IsVisible As Boolean
            Get
                Return _isVisible
            End Get
            Set(value As Boolean)
                If _isVisible = value Then Return
                _isVisible = value
                If ViewTemplate IsNot Nothing Then ViewTemplate.InvalidateView()
            End Set
        End Property

        Public Property IsSelected As Boolean
            Get
                Return ViewTemplate IsNot Nothing AndAlso ViewTemplate.Owner IsNot Nothing AndAlso ViewTemplate.Owner.IsRowSelected(Me)
            End Get
            Set(value As Boolean)
                If ViewTemplate IsNot Nothing AndAlso ViewTemplate.Owner IsNot Nothing Then ViewTemplate.Owner.SetRowSelected(Me, value)
            End Set
        End Property

        Public ReadOnly Property IsCurrent As Boolean
            Get
                Return ViewTemplate IsNot Nothing AndAlso ViewTemplate.Owner IsNot Nothing AndAlso ViewTemplate.Owner.CurrentRow Is Me
            End Get
        End Property

        Public Property IsExpanded As Boolean = True

        ''' <summary>Removes this data row from its grid (and its bound item from the data source).</summary>
        Public Sub Delete()
            If ViewTemplate IsNot Nothing Then ViewTemplate.Rows.Remove(Me)
        End Sub

        Friend Overridable Function GetValue(column As GridViewColumn) As Object
            If ViewTemplate Is Nothing Then
                Dim v As Object = Nothing
                Values.TryGetValue(column, v)
                Return v
            End If
            Return ViewTemplate.GetCellValue(Me, column)
        End Function

        Friend Overridable Function SetValue(column As GridViewColumn, value As Object, fromUser As Boolean) As Boolean
            If ViewTemplate Is Nothing Then
                Values(column) = value
                Return True
            End If
            Return ViewTemplate.SetCellValue(Me, column, value, fromUser)
        End Function
    End Class

    ''' <summary>A row of data.</summary>
    Public Class GridViewDataRowInfo
        Inherits GridViewRowInfo

        Public Sub New(viewInfo As GridViewTemplate)
            MyBase.New(viewInfo, Nothing)
        End Sub

        Friend Sub New(template As GridViewTemplate, item As Object)
            MyBase.New(template, item)
        End Sub
    End Class

    ''' <summary>The row where the user adds a new row ("Click here to add a new row").</summary>
    Public Class GridViewNewRowInfo
        Inherits GridViewDataRowInfo

        Friend Sub New(template As GridViewTemplate)
            MyBase.New(template, CObj(Nothing))
        End Sub

        Public Overrides ReadOnly Property Index As Integer
            Get
                Return -1
            End Get
        End Property

        Friend Overrides Function GetValue(column As GridViewColumn) As Object
            Dim v As Object = Nothing
            Values.TryGetValue(column, v)
            Return v
        End Function

        Friend Overrides Function SetValue(column As GridViewColumn, value As Object, fromUser As Boolean) As Boolean
            Values(column) = value
            Return True
        End Function
    End Class

    ''' <summary>The row under the headers where the user types filter values.</summary>
    Public Class GridViewFilteringRowInfo
        Inherits GridViewRowInfo

        Friend Sub New(template As GridViewTemplate)
            MyBase.New(template, Nothing)
        End Sub

        Public Overrides ReadOnly Property Index As Integer
            Get
                Return -1
            End Get
        End Property

        Friend Overrides Function GetValue(column As GridViewColumn) As Object
            Dim v As Object = Nothing
            Values.TryGetValue(column, v)
            Return v
        End Function

        Friend Overrides Function SetValue(column As GridViewColumn, value As Object, fromUser As Boolean) As Boolean
            Values(column) = value
            If ViewTemplate IsNot Nothing Then ViewTemplate.ApplyFilterCell(TryCast(column, GridViewDataColumn), value)
            Return True
        End Function
    End Class

    ''' <summary>The header row of a group.</summary>
    Public Class GridViewGroupRowInfo
        Inherits GridViewRowInfo

        Friend Sub New(template As GridViewTemplate, header As String, level As Integer)
            MyBase.New(template, Nothing)
            HeaderText = header
            Me.Level = level
            IsExpanded = template Is Nothing OrElse template.AutoExpandGroups
        End Sub

        Public ReadOnly Property HeaderText As String
        Public ReadOnly Property Level As Integer
        Public ReadOnly Property ChildRows As New List(Of GridViewRowInfo)

        Public Overrides ReadOnly Property Index As Integer
            Get
                Return -1
            End Get
        End Property
    End Class

    ''' <summary>A row of summaries (totals) over the rows it stands under.</summary>
    Public Class GridViewSummaryRowInfo
        Inherits GridViewRowInfo

        Friend Sub New(template As GridViewTemplate, item As GridViewSummaryRowItem, rows As IList(Of GridViewRowInfo))
            MyBase.New(template, Nothing)
            SummaryRowItem = item
            Me.SourceRows = rows
        End Sub

        Public ReadOnly Property SummaryRowItem As GridViewSummaryRowItem
        Friend ReadOnly Property SourceRows As IList(Of GridViewRowInfo)

        Public Overrides ReadOnly Property Index As Integer
            Get
                Return -1
            End Get
        End Property

        ''' <summary>The text of the summary under a column, or "" when there is none.</summary>
        Friend Function GetSummaryText(column As GridViewColumn) As String
            Dim parts As New List(Of String)
            For Each si In SummaryRowItem
                If String.Equals(si.Name, column.Name, StringComparison.OrdinalIgnoreCase) Then
                    parts.Add(si.Evaluate(ViewTemplate, SourceRows))
                End If
            Next
            Return String.Join(" ", parts)
        End Function

        Friend Overrides Function GetValue(column As GridViewColumn) As Object
            Return GetSummaryText(column)
        End Function

        Friend Overrides Function SetValue(column As GridViewColumn, value As Object, fromUser As Boolean) As Boolean
            Return False
        End Function
    End Class

    ''' <summary>One cell: the value of a row under a column.</summary>
    Public Class GridViewCellInfo
        Friend Sub New(row As GridViewRowInfo, column As GridViewColumn)
            RowInfo = row
            ColumnInfo = column
        End Sub

        Public ReadOnly Property RowInfo As GridViewRowInfo
        Public ReadOnly Property ColumnInfo As GridViewColumn
        Public Property Tag As Object

        Public Property Value As Object
            Get
                Return RowInfo.GetValue(ColumnInfo)
            End Get
            Set(value As Object)
                RowInfo.SetValue(ColumnInfo, value, False)
            End Set
        End Property

        Public ReadOnly Property IsSelected As Boolean
            Get
                Return RowInfo.IsSelected
            End Get
        End Property

        Public Property [ReadOnly] As Boolean
    End Class

    ''' <summary>The cells of a row, by column index or column name.</summary>
    Public Class GridViewCellInfoCollection
        Implements IEnumerable(Of GridViewCellInfo)

        Private ReadOnly _row As GridViewRowInfo
        Private ReadOnly _cells As New Dictionary(Of GridViewColumn, GridViewCellInfo)

        Friend Sub New(row As GridViewRowInfo)
            _row = row
        End Sub

        Private Function Columns() As GridViewColumnCollection
            If _row.ViewTemplate Is Nothing Then Return Nothing
            Return _row.ViewTemplate.Columns
        End Function

        Private Function CellOf(column As GridViewColumn) As GridViewCellInfo
            If column Is Nothing Then Return Nothing
            Dim c As GridViewCellInfo = Nothing
            If Not _cells.TryGetValue(column, c) Then
                c = New GridViewCellInfo(_row, column)
                _cells(column) = c
            End If
            Return c
        End Function

        Default Public ReadOnly Property Item(index As Integer) As GridViewCellInfo
            Get
                Dim cols = Columns()
                If cols Is Nothing OrElse index < 0 OrElse index >= cols.Count Then Throw New ArgumentOutOfRangeException(NameOf(index))
                Return CellOf(cols(index))
            End Get
        End Property

        ''' <summary>The cell under the column of this name; Nothing when the grid has no such column.</summary>
        Default Public ReadOnly Property Item(columnName As String) As GridViewCellInfo
            Get
                Dim cols = Columns()
                If cols Is Nothing Then Return Nothing
                Return CellOf(cols(columnName))
            End Get
        End Property

        Default Public ReadOnly Property Item(column As GridViewColumn) As GridViewCellInfo
            Get
                Return CellOf(column)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Dim cols = Columns()
                Return If(cols Is Nothing, 0, cols.Count)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of GridViewCellInfo) Implements IEnumerable(Of GridViewCellInfo).GetEnumerator
            Dim cols = Columns()
            Dim list As New List(Of GridViewCellInfo)
            If cols IsNot Nothing Then
                For Each c In cols
                    list.Add(CellOf(c))
                Next
            End If
            Return list.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>The data rows of a template in data-source order.</summary>
    Public Class GridViewRowCollection
        Implements IList(Of GridViewRowInfo), IList

        Private ReadOnly _template As GridViewTemplate
        Friend ReadOnly Inner As New List(Of GridViewRowInfo)

        Friend Sub New(template As GridViewTemplate)
            _template = template
        End Sub

        Private Function Items() As List(Of GridViewRowInfo)
            _template.EnsureRows()
            Return Inner
        End Function

        Default Public Property Item(index As Integer) As GridViewRowInfo Implements IList(Of GridViewRowInfo).Item
            Get
                Return Items()(index)
            End Get
            Set(value As GridViewRowInfo)
                Throw New NotSupportedException("Rows cannot be replaced; remove and add them.")
            End Set
        End Property

        Public ReadOnly Property Count As Integer Implements ICollection(Of GridViewRowInfo).Count, ICollection.Count
            Get
                Return Items().Count
            End Get
        End Property

        ''' <summary>Adds a row with these values in column order; returns its index.</summary>
        Public Function Add(ParamArray values As Object()) As Integer
            Dim row = _template.AddRow(values)
            If row Is Nothing Then Return -1
            Return IndexOf(row)
        End Function

        ''' <summary>Adds an empty row and returns it.</summary>
        Public Function AddNew() As GridViewRowInfo
            Return _template.AddRow(New Object() {})
        End Function

        Public Function IndexOf(item As GridViewRowInfo) As Integer Implements IList(Of GridViewRowInfo).IndexOf
            Dim list = Items()
            If item IsNot Nothing AndAlso item.CachedIndex >= 0 AndAlso item.CachedIndex < list.Count AndAlso list(item.CachedIndex) Is item Then Return item.CachedIndex
            Return list.IndexOf(item)
        End Function

        Public Function Contains(item As GridViewRowInfo) As Boolean Implements ICollection(Of GridViewRowInfo).Contains
            Return IndexOf(item) >= 0
        End Function

        Public Function Remove(item As GridViewRowInfo) As Boolean Implements ICollection(Of GridViewRowInfo).Remove
            Return _template.RemoveRows(New GridViewRowInfo() {item})
        End Function

        Public Sub RemoveAt(index As Integer) Implements IList(Of GridViewRowInfo).RemoveAt, IList.RemoveAt
            Remove(Item(index))
        End Sub

        Public Sub Clear() Implements ICollection(Of GridViewRowInfo).Clear, IList.Clear
            _template.RemoveRows(Items().ToArray())
        End Sub

        Public Sub Add(item As GridViewRowInfo) Implements ICollection(Of GridViewRowInfo).Add
            _template.AddRow(item)
        End Sub

        ''' <summary>
        ''' In this stub the index argument is ignored and the row is appended through AddRow,
        ''' unlike Telerik, whose Insert places the row at the given index.
        ''' </summary>
        Public Sub Insert(index As Integer, item As GridViewRowInfo) Implements IList(Of GridViewRowInfo).Insert
            _template.AddRow(item)
        End Sub

        Public Sub CopyTo(array() As GridViewRowInfo, arrayIndex As Integer) Implements ICollection(Of GridViewRowInfo).CopyTo
            Items().CopyTo(array, arrayIndex)
        End Sub

        Public ReadOnly Property IsReadOnly As Boolean Implements ICollection(Of GridViewRowInfo).IsReadOnly, IList.IsReadOnly
            Get
                Return False
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of GridViewRowInfo) Implements IEnumerable(Of GridViewRowInfo).GetEnumerator
            Return Items().ToList().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

        Private Property IList_Item(index As Integer) As Object Implements IList.Item
            Get
                Return Item(index)
            End Get
            Set(value As Object)
                Item(index) = CType(value, GridViewRowInfo)
            End Set
        End Property

        Private Function IList_Add(value As Object) As Integer Implements IList.Add
            Add(CType(value, GridViewRowInfo))
            Return IndexOf(CType(value, GridViewRowInfo))
        End Function

        Private Function IList_Contains(value As Object) As Boolean Implements IList.Contains
            Return Contains(TryCast(value, GridViewRowInfo))
        End Function

        Private Function IList_IndexOf(value As Object) As Integer Implements IList.IndexOf
            Return IndexOf(TryCast(value, GridViewRowInfo))
        End Function

        Private Sub IList_Insert(index As Integer, value As Object) Implements IList.Insert
            Insert(index, CType(value, GridViewRowInfo))
        End Sub

        Private Sub IList_Remove(value As Object) Implements IList.Remove
            Remove(CType(value, GridViewRowInfo))
        End Sub

        Private ReadOnly Property IsFixedSize As Boolean Implements IList.IsFixedSize
            Get
                Return False
            End Get
        End Property

        Private Sub ICollection_CopyTo(array As Array, index As Integer) Implements ICollection.CopyTo
            CType(Items(), ICollection).CopyTo(array, index)
        End Sub

        Private ReadOnly Property SyncRoot As Object Implements ICollection.SyncRoot
            Get
                Return Me
            End Get
        End Property

        Private ReadOnly Property IsSynchronized As Boolean Implements ICollection.IsSynchronized
            Get
                Return False
            End Get
        End Property
    End Class

    ''' <summary>A read-only list of rows: the rows a view shows, or the selected rows.</summary>
    Public Class GridViewRowInfoList
        Inherits ReadOnlyCollection(Of GridViewRowInfo)

        Friend Sub New(rows As IList(Of GridViewRowInfo))
            MyBase.New(rows)
        End Sub
    End Class

    ''' <summary>The rows a template shows after filtering and sorting.</summary>
    Public Class GridViewChildRowCollection
        Inherits GridViewRowInfoList

        Friend Sub New(rows As IList(Of GridViewRowInfo))
            MyBase.New(rows)
        End Sub
    End Class

    ''' <summary>The selected rows of a grid.</summary>
    Public Class GridViewSelectedRowsCollection
        Inherits GridViewRowInfoList

        Friend Sub New(rows As IList(Of GridViewRowInfo))
            MyBase.New(rows)
        End Sub
    End Class

End Namespace
