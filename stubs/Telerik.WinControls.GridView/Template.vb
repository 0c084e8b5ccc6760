' Stand-in for Telerik UI for WinForms grid (not served by any registry): the template (data, columns, rows, view settings), view definition and summaries.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Windows.Forms
Imports Telerik.WinControls.Data

Namespace Telerik.WinControls.UI

    ''' <summary>
    ''' Models a Telerik grid template: GridViewTemplate holds columns, rows, descriptors and view
    ''' settings, binds to a data source through ListBindingHelper, and mirrors the bound list into
    ''' Rows. The visible rows are filtered and sorted on demand and cached until a change
    ''' invalidates the view. Settings live in a dictionary, and each change is reported to the
    ''' owning RadGridView. Summary items aggregate a column's values over a set of rows.
    ''' </summary>
    Public Enum GridAggregateFunction
        None = 0
        Count = 1
        Sum = 2
        Avg = 3
        Max = 4
        Min = 5
        First = 6
        Last = 7
    End Enum

    ''' <summary>One total under a column: the aggregate of the column's values, formatted.</summary>
    Public Class GridViewSummaryItem
        Public Sub New()
        End Sub

        Public Sub New(name As String, formatString As String, aggregate As GridAggregateFunction)
            Me.Name = name
            Me.FormatString = formatString
            Me.Aggregate = aggregate
        End Sub

        Public Property Name As String = ""
        Public Property FormatString As String = "{0}"
        Public Property Aggregate As GridAggregateFunction = GridAggregateFunction.None
        ''' <summary>
        ''' AggregateExpression is stored but never read in this stub; Evaluate always uses
        ''' Aggregate. In Telerik, a set expression is evaluated in place of the aggregate function.
        ''' </summary>
        Public Property AggregateExpression As String

        ''' <summary>The formatted total of this item over the rows.</summary>
        Friend Function Evaluate(template As GridViewTemplate, rows As IList(Of GridViewRowInfo)) As String
            Dim value As Object = Nothing
            Dim column = If(template Is Nothing, Nothing, template.Columns(Name))
            Dim values As New List(Of Object)
            If column IsNot Nothing Then
                For Each r In rows
                    Dim v = r.GetValue(column)
                    If v IsNot Nothing AndAlso Not TypeOf v Is DBNull Then values.Add(v)
                Next
            End If
            Select Case Aggregate
                Case GridAggregateFunction.Count
                    value = rows.Count
                Case GridAggregateFunction.Sum
                    value = values.Sum(Function(v) ToDecimal(v))
                Case GridAggregateFunction.Avg
                    value = If(values.Count = 0, 0D, values.Average(Function(v) ToDecimal(v)))
                Case GridAggregateFunction.Max
                    value = If(values.Count = 0, Nothing, values.Max(Function(v) ToDecimal(v)))
                Case GridAggregateFunction.Min
                    value = If(values.Count = 0, Nothing, values.Min(Function(v) ToDecimal(v)))
                Case GridAggregateFunction.First
                    value = values.FirstOrDefault()
                Case GridAggregateFunction.Last
                    value = values.LastOrDefault()
                Case Else
                    Return ""
            End Select
            Dim fmt = If(String.IsNullOrEmpty(FormatString), "{0}", FormatString)
            Try
                Return String.Format(Globalization.CultureInfo.CurrentCulture, fmt, value)
            Catch ex As FormatException
                Return Convert.ToString(value)
            End Try
        End Function

        Private Shared Function ToDecimal(v As Object) As Decimal
            Try
                Return Convert.ToDecimal(v, Globalization.CultureInfo.CurrentCulture)
            Catch ex As Exception
                Return 0D
            End Try
        End Function
    End Class

    ''' <summary>A row of totals.</summary>
    Public Class GridViewSummaryRowItem
        Inherits Collection(Of GridViewSummaryItem)

        Public Sub New()
        End Sub

        Public Sub New(items As GridViewSummaryItem())
            If items IsNot Nothing Then
                For Each it In items
                    Add(it)
                Next
            End If
        End Sub
    End Class

    Public Class GridViewSummaryRowItemCollection
        Inherits ObservableCollection(Of GridViewSummaryRowItem)

        Public Sub AddRange(ParamArray items As GridViewSummaryRowItem())
            For Each it In items
                Add(it)
            Next
        End Sub
    End Class

    ''' <summary>How a template is shown: here always as a table.</summary>
    Public Class TableViewDefinition
        Public Property Caption As String = ""
        Public Property ColumnWidth As Integer = 100
        Public Property ShowChildViewCaptions As Boolean
        Public Property ShowColumnHeaders As Boolean = True
        Public Property ShowFooter As Boolean
        Public Property ShowGroupedColumns As Boolean
        Public Property ShowRowHeaderColumn As Boolean = True
    End Class

    ''' <summary>The data, columns, rows and view settings of a grid.</summary>
    Public Class GridViewTemplate
        Implements ISupportInitialize

        Private ReadOnly _columns As GridViewColumnCollection
        Private ReadOnly _rows As GridViewRowCollection
        Private ReadOnly _sortDescriptors As New SortDescriptorCollection()
        Private ReadOnly _groupDescriptors As New GroupDescriptorCollection()
        Private ReadOnly _filterDescriptors As New FilterDescriptorCollection()
        Private ReadOnly _summaryTop As New GridViewSummaryRowItemCollection()
        Private ReadOnly _summaryBottom As New GridViewSummaryRowItemCollection()
        Private _dataSource As Object
        Private _dataMember As String = ""
        Private _list As IList
        Private _bindingList As IBindingList
        Private _props As PropertyDescriptorCollection
        Private _rowsDirty As Boolean
        Private _childRows As List(Of GridViewRowInfo)
        Private _initCount As Integer
        Private _syncingSort As Boolean
        Private ReadOnly _generated As New HashSet(Of GridViewColumn)

        Public Sub New()
            _columns = New GridViewColumnCollection(Me)
            _rows = New GridViewRowCollection(Me)
            AddHandler _columns.CollectionChanged, Sub(s, e) OnColumnsChanged()
            AddHandler _sortDescriptors.CollectionChanged, Sub(s, e) OnSortChanged()
            AddHandler _groupDescriptors.CollectionChanged, Sub(s, e) OnColumnsChanged()
            AddHandler _filterDescriptors.CollectionChanged, Sub(s, e) OnFilterChanged(e)
            AddHandler _summaryTop.CollectionChanged, Sub(s, e) InvalidateView()
            AddHandler _summaryBottom.CollectionChanged, Sub(s, e) InvalidateView()
        End Sub

        ''' <summary>The grid that shows this template.</summary>
        Public Property Owner As RadGridView

        Public ReadOnly Property Columns As GridViewColumnCollection
            Get
                Return _columns
            End Get
        End Property

        Public ReadOnly Property Rows As GridViewRowCollection
            Get
                Return _rows
            End Get
        End Property

        ''' <summary>The data rows the view shows, filtered and sorted.</summary>
        Public ReadOnly Property ChildRows As GridViewChildRowCollection
            Get
                Return New GridViewChildRowCollection(GetViewRows())
            End Get
        End Property

        Public ReadOnly Property RowCount As Integer
            Get
                Return _rows.Count
            End Get
        End Property

        Public ReadOnly Property SortDescriptors As SortDescriptorCollection
            Get
                Return _sortDescriptors
            End Get
        End Property

        Public ReadOnly Property GroupDescriptors As GroupDescriptorCollection
            Get
                Return _groupDescriptors
            End Get
        End Property

        Public ReadOnly Property FilterDescriptors As FilterDescriptorCollection
            Get
                Return _filterDescriptors
            End Get
        End Property

        Public ReadOnly Property SummaryRowsTop As GridViewSummaryRowItemCollection
            Get
                Return _summaryTop
            End Get
        End Property

        Public ReadOnly Property SummaryRowsBottom As GridViewSummaryRowItemCollection
            Get
                Return _summaryBottom
            End Get
        End Property

        Public Property ViewDefinition As Object = New TableViewDefinition()

        Public Property AllowAddNewRow As Boolean
            Get
                Return GetFlag("AllowAddNewRow", True)
            End Get
            Set(value As Boolean)
                SetFlag("AllowAddNewRow", value)
            End Set
        End Property

        Public Property AllowDeleteRow As Boolean
            Get
                Return GetFlag("AllowDeleteRow", True)
            End Get
            Set(value As Boolean)
                SetFlag("AllowDeleteRow", value)
            End Set
        End Property

        Public Property AllowEditRow As Boolean
            Get
                Return GetFlag("AllowEditRow", True)
            End Get
            Set(value As Boolean)
                SetFlag("AllowEditRow", value)
            End Set
        End Property

        Public Property AllowDragToGroup As Boolean
            Get
                Return GetFlag("AllowDragToGroup", True)
            End Get
            Set(value As Boolean)
                SetFlag("AllowDragToGroup", value)
            End Set
        End Property

        Public Property AllowRowResize As Boolean
            Get
                Return GetFlag("AllowRowResize", True)
            End Get
            Set(value As Boolean)
                SetFlag("AllowRowResize", value)
            End Set
        End Property

        Public Property AllowColumnResize As Boolean
            Get
                Return GetFlag("AllowColumnResize", True)
            End Get
            Set(value As Boolean)
                SetFlag("AllowColumnResize", value)
            End Set
        End Property

        Public Property AllowSearchRow As Boolean
            Get
                Return GetFlag("AllowSearchRow", False)
            End Get
            Set(value As Boolean)
                SetFlag("AllowSearchRow", value)
            End Set
        End Property

        Public Property AutoExpandGroups As Boolean
            Get
                Return GetFlag("AutoExpandGroups", False)
            End Get
            Set(value As Boolean)
                SetFlag("AutoExpandGroups", value)
            End Set
        End Property

        Public Property CaseSensitive As Boolean
            Get
                Return GetFlag("CaseSensitive", False)
            End Get
            Set(value As Boolean)
                SetFlag("CaseSensitive", value)
            End Set
        End Property

        Public Property EnableAlternatingRowColor As Boolean
            Get
                Return GetFlag("EnableAlternatingRowColor", False)
            End Get
            Set(value As Boolean)
                SetFlag("EnableAlternatingRowColor", value)
            End Set
        End Property

        Public Property EnableFiltering As Boolean
            Get
                Return GetFlag("EnableFiltering", False)
            End Get
            Set(value As Boolean)
                SetFlag("EnableFiltering", value)
            End Set
        End Property

        Public Property EnableGrouping As Boolean
            Get
                Return GetFlag("EnableGrouping", True)
            End Get
            Set(value As Boolean)
                SetFlag("EnableGrouping", value)
            End Set
        End Property

        Public Property EnableSorting As Boolean
            Get
                Return GetFlag("EnableSorting", True)
            End Get
            Set(value As Boolean)
                SetFlag("EnableSorting", value)
            End Set
        End Property

        Public Property ShowFilteringRow As Boolean
            Get
                Return GetFlag("ShowFilteringRow", True)
            End Get
            Set(value As Boolean)
                SetFlag("ShowFilteringRow", value)
            End Set
        End Property

        Public Property ShowGroupedColumns As Boolean
            Get
                Return GetFlag("ShowGroupedColumns", False)
            End Get
            Set(value As Boolean)
                SetFlag("ShowGroupedColumns", value)
            End Set
        End Property

        Public Property ShowTotals As Boolean
            Get
                Return GetFlag("ShowTotals", False)
            End Get
            Set(value As Boolean)
                SetFlag("ShowTotals", value)
            End Set
        End Property

        Public Property ShowColumnHeaders As Boolean
            Get
                Return GetFlag("ShowColumnHeaders", True)
            End Get
            Set(value As Boolean)
                SetFlag("ShowColumnHeaders", value)
            End Set
        End Property

        Public Property ShowRowHeaderColumn As Boolean
            Get
                Return GetFlag("ShowRowHeaderColumn", True)
            End Get
            Set(value As Boolean)
                SetFlag("ShowRowHeaderColumn", value)
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return GetFlag("ReadOnly", False)
            End Get
            Set(value As Boolean)
                SetFlag("ReadOnly", value)
            End Set
        End Property

        Public Property AutoGenerateColumns As Boolean = True

        Public Property AutoSizeColumnsMode As GridViewAutoSizeColumnsMode
            Get
                Return CType(GetFlagValue("AutoSizeColumnsMode", GridViewAutoSizeColumnsMode.None), GridViewAutoSizeColumnsMode)
            End Get
            Set(value As GridViewAutoSizeColumnsMode)
                SetFlagValue("AutoSizeColumnsMode", value)
            End Set
        End Property

        Public Property SelectionMode As GridViewSelectionMode
            Get
                Return CType(GetFlagValue("SelectionMode", GridViewSelectionMode.FullRowSelect), GridViewSelectionMode)
            End Get
            Set(value As GridViewSelectionMode)
                SetFlagValue("SelectionMode", value)
            End Set
        End Property

        Public Property MultiSelect As Boolean
            Get
                Return GetFlag("MultiSelect", False)
            End Get
            Set(value As Boolean)
                SetFlag("MultiSelect", value)
            End Set
        End Property

        ''' <summary>Rows per page when paging is on (paging is not shown; the value is kept).</summary>
        Public Property PageSize As Integer = 20
        Public Property EnablePaging As Boolean

        Public Property Caption As String = ""

        Public Property CurrentRow As GridViewRowInfo
            Get
                If Owner Is Nothing Then Return Nothing
                Return Owner.CurrentRow
            End Get
            Set(value As GridViewRowInfo)
                If Owner IsNot Nothing Then Owner.CurrentRow = value
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return _dataMember
            End Get
            Set(value As String)
                _dataMember = If(value, "")
                If _dataSource IsNot Nothing Then Bind()
            End Set
        End Property

        ''' <summary>DataTable, DataView, BindingSource or any list; edits go back into it.</summary>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                Bind()
            End Set
        End Property

        Private ReadOnly _flags As New Dictionary(Of String, Object)

        Private Function GetFlag(name As String, defaultValue As Boolean) As Boolean
            Return CBool(GetFlagValue(name, defaultValue))
        End Function

        Private Sub SetFlag(name As String, value As Boolean)
            SetFlagValue(name, value)
        End Sub

        Private Function GetFlagValue(name As String, defaultValue As Object) As Object
            Dim v As Object = Nothing
            If _flags.TryGetValue(name, v) Then Return v
            Return defaultValue
        End Function

        Private Sub SetFlagValue(name As String, value As Object)
            _flags(name) = value
            If Owner IsNot Nothing Then Owner.OnTemplateSettingChanged(name)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _initCount > 0 Then _initCount -= 1
            If _initCount = 0 Then
                If _rowsDirty Then EnsureRows()
                InvalidateView()
            End If
        End Sub

        Friend ReadOnly Property IsInitializing As Boolean
            Get
                Return _initCount > 0
            End Get
        End Property

        Public Sub Refresh()
            _rowsDirty = _list IsNot Nothing
            InvalidateView()
        End Sub

        ' ---------------- binding ----------------

        Private Sub Bind()
            If _bindingList IsNot Nothing Then RemoveHandler _bindingList.ListChanged, AddressOf SourceListChanged
            _bindingList = Nothing
            _list = Nothing
            _props = Nothing
            If _dataSource IsNot Nothing Then
                Dim l = ListBindingHelper.GetList(_dataSource, _dataMember)
                _list = TryCast(l, IList)
                If _list Is Nothing AndAlso TypeOf l Is IEnumerable Then _list = New ArrayList(CType(l, IEnumerable).Cast(Of Object)().ToList())
                _props = ItemProperties()
                _bindingList = TryCast(_list, IBindingList)
                If _bindingList IsNot Nothing Then AddHandler _bindingList.ListChanged, AddressOf SourceListChanged
            End If
            GenerateColumns()
            If _list Is Nothing Then _rows.Inner.Clear()
            _rowsDirty = _list IsNot Nothing
            EnsureRows()
            InvalidateView()
            If Owner IsNot Nothing Then Owner.OnBindingComplete(ListChangedType.Reset)
        End Sub

        ''' <summary>The fields of the bound list's items.</summary>
        Private Function ItemProperties() As PropertyDescriptorCollection
            If _list Is Nothing Then Return Nothing
            Dim typed = TryCast(_list, ITypedList)
            If typed IsNot Nothing Then Return typed.GetItemProperties(Nothing)
            If _list.Count > 0 AndAlso _list(0) IsNot Nothing Then Return TypeDescriptor.GetProperties(_list(0))
            Dim itemType = ListBindingHelper.GetListItemType(_list)
            If itemType IsNot Nothing AndAlso itemType IsNot GetType(Object) Then Return TypeDescriptor.GetProperties(itemType)
            Return New PropertyDescriptorCollection(New PropertyDescriptor() {})
        End Function

        Private Sub SourceListChanged(sender As Object, e As ListChangedEventArgs)
            Select Case e.ListChangedType
                Case ListChangedType.ItemChanged
                    If Owner IsNot Nothing Then Owner.InvalidateData()
                Case ListChangedType.PropertyDescriptorAdded, ListChangedType.PropertyDescriptorChanged, ListChangedType.PropertyDescriptorDeleted
                    _props = ItemProperties()
                    GenerateColumns()
                    _rowsDirty = True
                    InvalidateView()
                Case ListChangedType.Reset
                    _props = ItemProperties()
                    GenerateColumns()
                    _rowsDirty = True
                    InvalidateView()
                    If Owner IsNot Nothing Then Owner.OnBindingComplete(ListChangedType.Reset)
                Case Else
                    _rowsDirty = True
                    InvalidateView()
            End Select
        End Sub

        ''' <summary>Makes a column for each field of the source that no column shows yet.</summary>
        Private Sub GenerateColumns()
            If _props Is Nothing Then
                For Each c In _generated.ToList()
                    _columns.Remove(TryCast(c, GridViewDataColumn))
                Next
                _generated.Clear()
                Return
            End If
            Dim names As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each pd As PropertyDescriptor In _props
                names.Add(pd.Name)
            Next
            _columns.BeginUpdate()
            Try
                For Each c In _generated.ToList()
                    Dim dc = TryCast(c, GridViewDataColumn)
                    If dc IsNot Nothing AndAlso Not names.Contains(dc.FieldName) Then
                        _columns.Remove(dc)
                        _generated.Remove(c)
                    End If
                Next
                If AutoGenerateColumns Then
                    For Each pd As PropertyDescriptor In _props
                        If pd.PropertyType IsNot Nothing AndAlso GetType(IList).IsAssignableFrom(pd.PropertyType) AndAlso pd.PropertyType IsNot GetType(Byte()) Then Continue For
                        If _columns.Any(Function(c) String.Equals(c.FieldName, pd.Name, StringComparison.OrdinalIgnoreCase)) Then Continue For
                        Dim col = CreateColumnFor(pd)
                        col.IsAutoGenerated = True
                        _generated.Add(col)
                        _columns.Add(col)
                    Next
                End If
            Finally
                _columns.EndUpdate()
            End Try
        End Sub

        Private Shared Function CreateColumnFor(pd As PropertyDescriptor) As GridViewDataColumn
            Dim t = If(Nullable.GetUnderlyingType(pd.PropertyType), pd.PropertyType)
            Dim col As GridViewDataColumn
            Select Case Type.GetTypeCode(t)
                Case TypeCode.Boolean
                    col = New GridViewCheckBoxColumn(pd.Name, pd.Name)
                Case TypeCode.DateTime
                    col = New GridViewDateTimeColumn(pd.Name, pd.Name)
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    col = New GridViewDecimalColumn(pd.Name, pd.Name)
                Case Else
                    If t Is GetType(Byte()) OrElse GetType(Drawing.Image).IsAssignableFrom(t) Then
                        col = New GridViewImageColumn(pd.Name, pd.Name)
                    Else
                        col = New GridViewTextBoxColumn(pd.Name, pd.Name)
                    End If
            End Select
            col.DataType = t
            col.HeaderText = If(String.IsNullOrEmpty(pd.DisplayName), pd.Name, pd.DisplayName)
            Return col
        End Function

        Private Shared Function KeyOf(item As Object) As Object
            Dim drv = TryCast(item, DataRowView)
            If drv IsNot Nothing Then Return drv.Row
            Return item
        End Function

        ''' <summary>Brings Rows up to date with the bound list.</summary>
        Friend Sub EnsureRows()
            If Not _rowsDirty Then Return
            _rowsDirty = False
            If _list Is Nothing Then Return
            Dim old As New Dictionary(Of Object, GridViewRowInfo)
            For Each r In _rows.Inner
                If r.DataBoundItem IsNot Nothing Then
                    Dim k = KeyOf(r.DataBoundItem)
                    If k IsNot Nothing AndAlso Not old.ContainsKey(k) Then old(k) = r
                End If
            Next
            _rows.Inner.Clear()
            Dim n = _list.Count
            For i = 0 To n - 1
                Dim item = _list(i)
                Dim k = KeyOf(item)
                Dim r As GridViewRowInfo = Nothing
                If k Is Nothing OrElse Not old.TryGetValue(k, r) OrElse r.DataBoundItem IsNot item Then
                    r = New GridViewDataRowInfo(Me, item)
                End If
                r.CachedIndex = i
                _rows.Inner.Add(r)
            Next
            _childRows = Nothing
        End Sub

        Friend Sub InvalidateView()
            _childRows = Nothing
            If Owner IsNot Nothing AndAlso Not IsInitializing Then Owner.InvalidateLayout()
        End Sub

        Private Sub OnColumnsChanged()
            InvalidateView()
            If Owner IsNot Nothing Then Owner.OnColumnsChanged()
        End Sub

        Friend Sub OnColumnPropertyChanged(column As GridViewDataColumn, propertyName As String)
            If propertyName = "SortOrder" AndAlso Not _syncingSort Then
                _syncingSort = True
                Try
                    _sortDescriptors.Remove(column.FieldName)
                    If column.SortOrder <> RadSortOrder.None Then
                        _sortDescriptors.Add(New SortDescriptor(column.FieldName, If(column.SortOrder = RadSortOrder.Ascending, ListSortDirection.Ascending, ListSortDirection.Descending)))
                    End If
                Finally
                    _syncingSort = False
                End Try
                InvalidateView()
            End If
            If Owner IsNot Nothing Then Owner.OnColumnPropertyChanged(column, propertyName)
        End Sub

        Private Sub OnSortChanged()
            If Not _syncingSort Then
                _syncingSort = True
                Try
                    For Each c In _columns
                        Dim d = _sortDescriptors.FirstOrDefault(Function(x) String.Equals(x.PropertyName, c.FieldName, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(x.PropertyName, c.Name, StringComparison.OrdinalIgnoreCase))
                        c.SortOrder = If(d Is Nothing, RadSortOrder.None, If(d.Direction = ListSortDirection.Ascending, RadSortOrder.Ascending, RadSortOrder.Descending))
                    Next
                Finally
                    _syncingSort = False
                End Try
            End If
            InvalidateView()
        End Sub

        Private Sub OnFilterChanged(e As NotifyCollectionChangedEventArgs)
            InvalidateView()
            If Owner IsNot Nothing Then Owner.OnFilterChanged(e)
        End Sub

        ' ---------------- values ----------------

        Private Function PropertyOf(column As GridViewColumn) As PropertyDescriptor
            Dim dc = TryCast(column, GridViewDataColumn)
            If dc Is Nothing OrElse _props Is Nothing OrElse dc.FieldName = "" Then Return Nothing
            Return _props.Find(dc.FieldName, True)
        End Function

        Friend Function GetCellValue(row As GridViewRowInfo, column As GridViewColumn) As Object
            If row.DataBoundItem IsNot Nothing Then
                Dim pd = PropertyOf(column)
                If pd IsNot Nothing Then
                    Try
                        Return pd.GetValue(row.DataBoundItem)
                    Catch ex As Exception
                        Return Nothing
                    End Try
                End If
            End If
            Dim v As Object = Nothing
            row.Values.TryGetValue(column, v)
            Return v
        End Function

        ''' <summary>Turns a typed-in value into the type the column or field holds.</summary>
        Friend Function ConvertValue(column As GridViewColumn, value As Object, targetType As Type) As Object
            Dim t = If(targetType Is Nothing, Nothing, If(Nullable.GetUnderlyingType(targetType), targetType))
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return value
            If t Is Nothing OrElse t Is GetType(Object) OrElse t.IsInstanceOfType(value) Then Return value
            Dim dc = TryCast(column, GridViewDataColumn)
            Dim culture = If(dc IsNot Nothing AndAlso dc.FormatInfo IsNot Nothing, dc.FormatInfo, Globalization.CultureInfo.CurrentCulture)
            If TypeOf value Is String Then
                Dim s = CStr(value).Trim()
                If s = "" AndAlso t IsNot GetType(String) Then Return Nothing
                Select Case Type.GetTypeCode(t)
                    Case TypeCode.DateTime
                        Return Date.Parse(s, culture)
                    Case TypeCode.Boolean
                        If s = "1" Then Return True
                        If s = "0" Then Return False
                        Return Boolean.Parse(s)
                    Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                        Dim d = Decimal.Parse(s, Globalization.NumberStyles.Any, culture)
                        Return Convert.ChangeType(d, t, culture)
                End Select
            End If
            If t.IsEnum Then Return [Enum].ToObject(t, value)
            Return Convert.ChangeType(value, t, culture)
        End Function

        ''' <summary>Sets a cell value: the write into the bound item (committed at once), then CellValueChanged and RowsChanged (ItemChanged).</summary>
        Friend Function SetCellValue(row As GridViewRowInfo, column As GridViewColumn, value As Object, fromUser As Boolean) As Boolean
            Dim old = GetCellValue(row, column)
            Dim pd = If(row.DataBoundItem IsNot Nothing, PropertyOf(column), Nothing)
            Dim dc = TryCast(column, GridViewDataColumn)
            Dim newValue As Object
            Try
                newValue = ConvertValue(column, value, If(pd IsNot Nothing, pd.PropertyType, If(dc IsNot Nothing AndAlso fromUser, dc.DataType, Nothing)))
            Catch ex As Exception
                If Owner IsNot Nothing Then Owner.OnDataError(row, column, ex)
                Return False
            End Try
            If pd IsNot Nothing AndAlso newValue Is Nothing AndAlso TypeOf row.DataBoundItem Is DataRowView Then newValue = DBNull.Value
            If Object.Equals(old, newValue) Then Return True
            Dim propName = If(dc IsNot Nothing AndAlso dc.FieldName <> "", dc.FieldName, column.Name)
            If pd IsNot Nothing Then
                Try
                    pd.SetValue(row.DataBoundItem, newValue)
                    Dim eo = TryCast(row.DataBoundItem, IEditableObject)
                    If eo IsNot Nothing Then eo.EndEdit()
                Catch ex As Exception
                    Dim eo = TryCast(row.DataBoundItem, IEditableObject)
                    If eo IsNot Nothing Then eo.CancelEdit()
                    If Owner IsNot Nothing Then Owner.OnDataError(row, column, ex)
                    Return False
                End Try
            Else
                row.Values(column) = newValue
            End If
            If Owner IsNot Nothing Then
                Owner.OnCellValueSet(row, column, fromUser)
                Owner.OnRowsChanged(NotifyCollectionChangedAction.ItemChanged, New Object() {row}, Nothing, propName)
            End If
            Return True
        End Function

        ' ---------------- adding and removing rows ----------------

        Friend Function AddRow(values As Object()) As GridViewRowInfo
            Return AddRow(values, Nothing)
        End Function

        Friend Function AddRow(row As GridViewRowInfo) As GridViewRowInfo
            Return AddRow(Nothing, row)
        End Function

        Private Function AddRow(values As Object(), given As GridViewRowInfo) As GridViewRowInfo
            Dim row As GridViewRowInfo
            If _list IsNot Nothing Then
                If _bindingList Is Nothing OrElse Not _bindingList.AllowNew Then Throw New InvalidOperationException("The data source does not allow adding rows.")
                If Owner IsNot Nothing AndAlso Not Owner.OnRowsChanging(NotifyCollectionChangedAction.Add, Nothing, Nothing, "") Then Return Nothing
                Dim item = _bindingList.AddNew()
                Try
                    Dim cols = _columns.ToList()
                    If values IsNot Nothing Then
                        For i = 0 To Math.Min(values.Length, cols.Count) - 1
                            Dim pd = PropertyOf(cols(i))
                            If pd IsNot Nothing AndAlso Not pd.IsReadOnly AndAlso values(i) IsNot Nothing Then pd.SetValue(item, ConvertValue(cols(i), values(i), pd.PropertyType))
                        Next
                    ElseIf given IsNot Nothing Then
                        For Each kv In given.Values
                            Dim pd = PropertyOf(kv.Key)
                            If pd IsNot Nothing AndAlso Not pd.IsReadOnly AndAlso kv.Value IsNot Nothing Then pd.SetValue(item, ConvertValue(kv.Key, kv.Value, pd.PropertyType))
                        Next
                    End If
                    Dim eo = TryCast(item, IEditableObject)
                    If eo IsNot Nothing Then eo.EndEdit()
                Catch ex As Exception
                    Dim eo = TryCast(item, IEditableObject)
                    If eo IsNot Nothing Then eo.CancelEdit()
                    If Owner IsNot Nothing Then Owner.OnDataError(Nothing, Nothing, ex)
                    Return Nothing
                End Try
                _rowsDirty = True
                EnsureRows()
                row = _rows.Inner.FirstOrDefault(Function(r) r.DataBoundItem Is item OrElse Object.Equals(KeyOf(r.DataBoundItem), KeyOf(item)))
            Else
                If Owner IsNot Nothing AndAlso Not Owner.OnRowsChanging(NotifyCollectionChangedAction.Add, Nothing, Nothing, "") Then Return Nothing
                row = New GridViewDataRowInfo(Me, CObj(Nothing))
                Dim cols = _columns.ToList()
                If values IsNot Nothing Then
                    For i = 0 To Math.Min(values.Length, cols.Count) - 1
                        row.Values(cols(i)) = values(i)
                    Next
                ElseIf given IsNot Nothing Then
                    For Each kv In given.Values
                        row.Values(kv.Key) = kv.Value
                    Next
                    row.Tag = given.Tag
                End If
                row.CachedIndex = _rows.Inner.Count
                _rows.Inner.Add(row)
            End If
            InvalidateView()
            If Owner IsNot Nothing AndAlso row IsNot Nothing Then Owner.OnRowsChanged(NotifyCollectionChangedAction.Add, New Object() {row}, Nothing, "")
            Return row
        End Function

        Friend Function RemoveRows(rows As GridViewRowInfo()) As Boolean
            Dim list = rows.Where(Function(r) r IsNot Nothing AndAlso TypeOf r Is GridViewDataRowInfo AndAlso Not TypeOf r Is GridViewNewRowInfo).ToArray()
            If list.Length = 0 Then Return False
            If Owner IsNot Nothing AndAlso Not Owner.OnRowsChanging(NotifyCollectionChangedAction.Remove, Nothing, list, "") Then Return False
            For Each r In list
                If r.DataBoundItem IsNot Nothing AndAlso _list IsNot Nothing Then
                    Dim drv = TryCast(r.DataBoundItem, DataRowView)
                    If drv IsNot Nothing Then
                        drv.Delete()
                    Else
                        _list.Remove(r.DataBoundItem)
                    End If
                Else
                    _rows.Inner.Remove(r)
                End If
            Next
            _rowsDirty = _list IsNot Nothing
            EnsureRows()
            For i = 0 To _rows.Inner.Count - 1
                _rows.Inner(i).CachedIndex = i
            Next
            InvalidateView()
            If Owner IsNot Nothing Then Owner.OnRowsChanged(NotifyCollectionChangedAction.Remove, Nothing, list, "")
            Return True
        End Function

        ' ---------------- the view: filter, sort, group ----------------

        ''' <summary>The data rows that pass the filters, in sort order.</summary>
        Friend Function GetViewRows() As List(Of GridViewRowInfo)
            EnsureRows()
            If _childRows IsNot Nothing Then Return _childRows
            Dim rows = _rows.Inner.Where(Function(r) r.IsVisible AndAlso PassesFilter(r)).ToList()
            Dim sorts As New List(Of SortDescriptor)
            ' Group descriptors here only add their fields as leading sort keys. Unlike Telerik,
            ' which builds group header rows, this stub leaves ChildRows a flat list of data rows.
            For Each g In _groupDescriptors
                sorts.AddRange(g.GroupNames)
            Next
            sorts.AddRange(_sortDescriptors)
            If sorts.Count > 0 Then
                Dim cols = sorts.Select(Function(s) _columns(s.PropertyName)).ToList()
                Dim indexed = rows.Select(Function(r, i) New KeyValuePair(Of Integer, GridViewRowInfo)(i, r)).ToList()
                indexed.Sort(Function(a, b)
                                 For k = 0 To sorts.Count - 1
                                     If cols(k) Is Nothing Then Continue For
                                     Dim c = CompareValues(a.Value.GetValue(cols(k)), b.Value.GetValue(cols(k)))
                                     If c <> 0 Then Return If(sorts(k).Direction = ListSortDirection.Ascending, c, -c)
                                 Next
                                 Return a.Key.CompareTo(b.Key)
                             End Function)
                rows = indexed.Select(Function(kv) kv.Value).ToList()
            End If
            _childRows = rows
            Return rows
        End Function

        Friend Function CompareValues(a As Object, b As Object) As Integer
            Dim an = a Is Nothing OrElse TypeOf a Is DBNull
            Dim bn = b Is Nothing OrElse TypeOf b Is DBNull
            If an AndAlso bn Then Return 0
            If an Then Return -1
            If bn Then Return 1
            If TypeOf a Is String OrElse TypeOf b Is String Then
                Return String.Compare(Convert.ToString(a), Convert.ToString(b), Not CaseSensitive, Globalization.CultureInfo.CurrentCulture)
            End If
            If a.GetType() Is b.GetType() AndAlso TypeOf a Is IComparable Then Return CType(a, IComparable).CompareTo(b)
            If IsNumber(a) AndAlso IsNumber(b) Then Return Convert.ToDecimal(a).CompareTo(Convert.ToDecimal(b))
            Return String.Compare(Convert.ToString(a), Convert.ToString(b), Not CaseSensitive, Globalization.CultureInfo.CurrentCulture)
        End Function

        Private Shared Function IsNumber(v As Object) As Boolean
            Select Case Type.GetTypeCode(v.GetType())
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return True
            End Select
            Return False
        End Function

        Private Function PassesFilter(row As GridViewRowInfo) As Boolean
            If _filterDescriptors.Count = 0 Then Return True
            Dim isAnd = _filterDescriptors.LogicalOperator = FilterLogicalOperator.And
            Dim any = False
            For Each f In _filterDescriptors
                Dim col = _columns(f.PropertyName)
                If col Is Nothing Then Continue For
                Dim ok = Matches(row.GetValue(col), f)
                If isAnd AndAlso Not ok Then Return False
                If ok Then any = True
            Next
            Return isAnd OrElse any
        End Function

        Private Function Matches(value As Object, f As FilterDescriptor) As Boolean
            Dim isNull = value Is Nothing OrElse TypeOf value Is DBNull
            Select Case f.Operator
                Case FilterOperator.None : Return True
                Case FilterOperator.IsNull : Return isNull
                Case FilterOperator.IsNotNull : Return Not isNull
            End Select
            If f.Value Is Nothing OrElse TypeOf f.Value Is DBNull Then Return True
            Dim cmp = If(CaseSensitive, StringComparison.CurrentCulture, StringComparison.CurrentCultureIgnoreCase)
            Dim text = If(isNull, "", Convert.ToString(value, Globalization.CultureInfo.CurrentCulture))
            Dim pattern = Convert.ToString(f.Value, Globalization.CultureInfo.CurrentCulture)
            Select Case f.Operator
                Case FilterOperator.Contains : Return text.IndexOf(pattern, cmp) >= 0
                Case FilterOperator.NotContains : Return text.IndexOf(pattern, cmp) < 0
                Case FilterOperator.StartsWith : Return text.StartsWith(pattern, cmp)
                Case FilterOperator.EndsWith : Return text.EndsWith(pattern, cmp)
                Case FilterOperator.IsLike : Return Microsoft.VisualBasic.CompilerServices.LikeOperator.LikeString(text, pattern.Replace("%", "*"), If(CaseSensitive, CompareMethod.Binary, CompareMethod.Text))
                Case FilterOperator.IsNotLike : Return Not Microsoft.VisualBasic.CompilerServices.LikeOperator.LikeString(text, pattern.Replace("%", "*"), If(CaseSensitive, CompareMethod.Binary, CompareMethod.Text))
            End Select
            If isNull Then Return f.Operator = FilterOperator.IsNotEqualTo
            Dim c As Integer
            Try
                Dim other = f.Value
                If TypeOf other Is String AndAlso Not TypeOf value Is String Then other = ConvertValue(Nothing, other, value.GetType())
                c = CompareValues(value, other)
            Catch ex As Exception
                c = String.Compare(text, pattern, cmp)
            End Try
            Select Case f.Operator
                Case FilterOperator.IsEqualTo : Return c = 0
                Case FilterOperator.IsNotEqualTo : Return c <> 0
                Case FilterOperator.IsLessThan : Return c < 0
                Case FilterOperator.IsLessThanOrEqualTo : Return c <= 0
                Case FilterOperator.IsGreaterThan : Return c > 0
                Case FilterOperator.IsGreaterThanOrEqualTo : Return c >= 0
            End Select
            Return True
        End Function

        ''' <summary>A value typed into the filtering row becomes (or stops being) the column's filter.</summary>
        Friend Sub ApplyFilterCell(column As GridViewDataColumn, value As Object)
            If column Is Nothing Then Return
            Dim field = If(column.FieldName <> "", column.FieldName, column.Name)
            Dim existing = _filterDescriptors.FirstOrDefault(Function(d) String.Equals(d.PropertyName, field, StringComparison.OrdinalIgnoreCase))
            Dim text = If(value Is Nothing OrElse TypeOf value Is DBNull, "", Convert.ToString(value).Trim())
            If text = "" Then
                If existing IsNot Nothing Then _filterDescriptors.Remove(existing)
                Return
            End If
            Dim op = FilterOperator.Contains
            Dim v As Object = text
            Dim t = If(column.DataType Is Nothing, Nothing, If(Nullable.GetUnderlyingType(column.DataType), column.DataType))
            If t IsNot Nothing AndAlso t IsNot GetType(String) AndAlso t IsNot GetType(Object) Then
                Try
                    v = ConvertValue(column, text, t)
                    op = FilterOperator.IsEqualTo
                Catch ex As Exception
                    v = text
                    op = FilterOperator.Contains
                End Try
            End If
            If existing IsNot Nothing Then
                If existing.Operator = op AndAlso Object.Equals(existing.Value, v) Then Return
                Dim i = _filterDescriptors.IndexOf(existing)
                _filterDescriptors(i) = New FilterDescriptor(field, op, v)
            Else
                _filterDescriptors.Add(New FilterDescriptor(field, op, v))
            End If
        End Sub

        Friend Function GroupKeyText(row As GridViewRowInfo, column As GridViewDataColumn) As String
            If column Is Nothing Then Return ""
            Return column.FormatValue(row.GetValue(column))
        End Function
    End Class

    ''' <summary>The top template of a grid.</summary>
    Public Class MasterGridViewTemplate
        Inherits GridViewTemplate
    End Class

End Namespace
