' Stand-in for Telerik UI for WinForms grid (not served by any registry): RadGridView, shown through an inner DataGridView in virtual mode.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI.Localization

Namespace Telerik.WinControls.UI

    ''' <summary>
    ''' A grid with Telerik's object model (template, columns, rows, cells, descriptors, summaries, events).
    ''' The rows it shows (new row, filtering row, summaries, group headers, data rows) are painted by an
    ''' inner DataGridView in virtual mode; values are read from and written to the bound items.
    ''' </summary>
    Public Class RadGridView
        Inherits ScrollableControl
        Implements ISupportInitialize

        Private ReadOnly _template As New MasterGridViewTemplate()
        Private ReadOnly _grid As New InnerGrid(Me)
        Private ReadOnly _title As New Label()
        ''' <summary>
        ''' In this stub the group panel is a plain label that only shows the grouping text, so
        ''' columns cannot be dragged onto it to group by them, unlike Telerik's group panel.
        ''' </summary>
        Private ReadOnly _groupPanel As New Label()
        ''' <summary>
        ''' The search box sits in a separate panel docked above the inner grid, whereas Telerik
        ''' shows its search row inside the grid as a row pinned at the top.
        ''' </summary>
        Private ReadOnly _searchPanel As New Panel()
        Private ReadOnly _searchBox As New TextBox()
        Private ReadOnly _searchLabel As New Label()
        Private _searchText As String = ""
        Private ReadOnly _tableElement As GridTableElement
        Private ReadOnly _gridElement As RadGridViewElement
        Private ReadOnly _rootElement As RootRadElement
        Private ReadOnly _newRow As GridViewNewRowInfo
        Private ReadOnly _filterRow As GridViewFilteringRowInfo
        Private _display As New List(Of GridViewRowInfo)
        Private ReadOnly _displayIndex As New Dictionary(Of GridViewRowInfo, Integer)
        Private _displayDirty As Boolean = True
        Private _refreshPosted As Boolean
        Private _rebuilding As Integer
        Private _initCount As Integer
        Private _activeEditor As BaseGridEditor
        Private _pendingCheck As Tuple(Of GridViewRowInfo, GridViewColumn)
        Private _showGroupPanel As Boolean = True
        Private _autoSizeRows As Boolean
        Private _columnsDirty As Boolean = True

        Public Event CellClick As GridViewCellEventHandler
        Public Event CellDoubleClick As GridViewCellEventHandler
        Public Event CommandCellClick As GridViewCellEventHandler
        Public Event CellBeginEdit As GridViewCellCancelEventHandler
        Public Event CellEndEdit As GridViewCellEventHandler
        Public Event CellEditorInitialized As GridViewCellEventHandler
        Public Event CellValueChanged As GridViewCellEventHandler
        Public Event CellFormatting As CellFormattingEventHandler
        Public Event ViewCellFormatting As CellFormattingEventHandler
        Public Event RowsChanging As GridViewCollectionChangingEventHandler
        Public Event RowsChanged As GridViewCollectionChangedEventHandler
        Public Event FilterChanged As GridViewCollectionChangedEventHandler
        Public Event RowValidating As RowValidatingEventHandler
        Public Event DataError As GridViewDataErrorEventHandler
        Public Event DataBindingComplete As GridViewBindingCompleteEventHandler
        Public Event ValueChanged As EventHandler
        Public Event CurrentRowChanged As EventHandler
        Public Event SelectionChanged As EventHandler

        Public Sub New()
            _template.Owner = Me
            _newRow = New GridViewNewRowInfo(_template)
            _filterRow = New GridViewFilteringRowInfo(_template)
            _tableElement = New GridTableElement(Me)
            _gridElement = New RadGridViewElement(Me)
            _rootElement = New RootRadElement(Me)

            _title.Dock = DockStyle.Top
            _title.Height = 24
            _title.TextAlign = ContentAlignment.MiddleLeft
            _title.Padding = New Padding(4, 0, 0, 0)
            _title.Font = New Font(SystemFonts.DefaultFont, FontStyle.Bold)
            _title.Visible = False
            _groupPanel.Dock = DockStyle.Top
            _groupPanel.Height = 26
            _groupPanel.TextAlign = ContentAlignment.MiddleLeft
            _groupPanel.Padding = New Padding(4, 0, 0, 0)
            _groupPanel.ForeColor = SystemColors.GrayText
            _groupPanel.BackColor = Color.WhiteSmoke
            _groupPanel.Visible = False
            _grid.Dock = DockStyle.Fill
            _searchPanel.Dock = DockStyle.Top
            _searchPanel.Height = 28
            _searchPanel.Visible = False
            _searchLabel.AutoSize = True
            _searchLabel.Location = New Point(4, 6)
            _searchBox.Location = New Point(70, 3)
            _searchBox.Width = 220
            _searchPanel.Controls.Add(_searchBox)
            _searchPanel.Controls.Add(_searchLabel)
            AddHandler _searchBox.TextChanged, Sub(s, e) Search(False)
            AddHandler _searchBox.KeyDown, Sub(s, e)
                                               If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.F3 Then
                                                   Search(True)
                                                   e.Handled = True
                                                   e.SuppressKeyPress = True
                                               End If
                                           End Sub

            Controls.Add(_grid)
            Controls.Add(_searchPanel)
            Controls.Add(_groupPanel)
            Controls.Add(_title)
            SetStyle(ControlStyles.Selectable, True)
            Size = New Size(240, 150)
            UpdatePanels()
        End Sub

        ' ---------------- the object model ----------------

        Public ReadOnly Property MasterTemplate As MasterGridViewTemplate
            Get
                Return _template
            End Get
        End Property

        Public ReadOnly Property TableElement As GridTableElement
            Get
                Return _tableElement
            End Get
        End Property

        Public ReadOnly Property GridViewElement As RadGridViewElement
            Get
                Return _gridElement
            End Get
        End Property

        Public ReadOnly Property RootElement As RootRadElement
            Get
                Return _rootElement
            End Get
        End Property

        ''' <summary>
        ''' In this stub ThemeName only stores the name, whereas setting it on Telerik's RadGridView
        ''' applies that theme's look to the grid.
        ''' </summary>
        Public Property ThemeName As String = ""

        Public ReadOnly Property Columns As GridViewColumnCollection
            Get
                Return _template.Columns
            End Get
        End Property

        Public ReadOnly Property Rows As GridViewRowCollection
            Get
                Return _template.Rows
            End Get
        End Property

        Public ReadOnly Property RowCount As Integer
            Get
                Return _template.Rows.Count
            End Get
        End Property

        Public ReadOnly Property ChildRows As GridViewChildRowCollection
            Get
                Return _template.ChildRows
            End Get
        End Property

        Public ReadOnly Property SortDescriptors As SortDescriptorCollection
            Get
                Return _template.SortDescriptors
            End Get
        End Property

        Public ReadOnly Property GroupDescriptors As GroupDescriptorCollection
            Get
                Return _template.GroupDescriptors
            End Get
        End Property

        Public ReadOnly Property FilterDescriptors As FilterDescriptorCollection
            Get
                Return _template.FilterDescriptors
            End Get
        End Property

        Public ReadOnly Property SummaryRowsTop As GridViewSummaryRowItemCollection
            Get
                Return _template.SummaryRowsTop
            End Get
        End Property

        Public ReadOnly Property SummaryRowsBottom As GridViewSummaryRowItemCollection
            Get
                Return _template.SummaryRowsBottom
            End Get
        End Property

        Public Property DataSource As Object
            Get
                Return _template.DataSource
            End Get
            Set(value As Object)
                _template.DataSource = value
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return _template.DataMember
            End Get
            Set(value As String)
                _template.DataMember = value
            End Set
        End Property

        Public Property AutoGenerateColumns As Boolean
            Get
                Return _template.AutoGenerateColumns
            End Get
            Set(value As Boolean)
                _template.AutoGenerateColumns = value
            End Set
        End Property

        Public Property AllowAddNewRow As Boolean
            Get
                Return _template.AllowAddNewRow
            End Get
            Set(value As Boolean)
                _template.AllowAddNewRow = value
            End Set
        End Property

        Public Property AllowDeleteRow As Boolean
            Get
                Return _template.AllowDeleteRow
            End Get
            Set(value As Boolean)
                _template.AllowDeleteRow = value
            End Set
        End Property

        Public Property AllowEditRow As Boolean
            Get
                Return _template.AllowEditRow
            End Get
            Set(value As Boolean)
                _template.AllowEditRow = value
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return _template.ReadOnly
            End Get
            Set(value As Boolean)
                _template.ReadOnly = value
            End Set
        End Property

        Public Property EnableFiltering As Boolean
            Get
                Return _template.EnableFiltering
            End Get
            Set(value As Boolean)
                _template.EnableFiltering = value
            End Set
        End Property

        Public Property EnableGrouping As Boolean
            Get
                Return _template.EnableGrouping
            End Get
            Set(value As Boolean)
                _template.EnableGrouping = value
            End Set
        End Property

        Public Property EnableSorting As Boolean
            Get
                Return _template.EnableSorting
            End Get
            Set(value As Boolean)
                _template.EnableSorting = value
            End Set
        End Property

        Public Property ShowGroupedColumns As Boolean
            Get
                Return _template.ShowGroupedColumns
            End Get
            Set(value As Boolean)
                _template.ShowGroupedColumns = value
            End Set
        End Property

        Public Property ShowRowHeaderColumn As Boolean
            Get
                Return _template.ShowRowHeaderColumn
            End Get
            Set(value As Boolean)
                _template.ShowRowHeaderColumn = value
            End Set
        End Property

        Public Property ShowColumnHeaders As Boolean
            Get
                Return _template.ShowColumnHeaders
            End Get
            Set(value As Boolean)
                _template.ShowColumnHeaders = value
            End Set
        End Property

        Public Property ShowFilteringRow As Boolean
            Get
                Return _template.ShowFilteringRow
            End Get
            Set(value As Boolean)
                _template.ShowFilteringRow = value
            End Set
        End Property

        Public Property AutoSizeColumnsMode As GridViewAutoSizeColumnsMode
            Get
                Return _template.AutoSizeColumnsMode
            End Get
            Set(value As GridViewAutoSizeColumnsMode)
                _template.AutoSizeColumnsMode = value
            End Set
        End Property

        Public Property MultiSelect As Boolean
            Get
                Return _template.MultiSelect
            End Get
            Set(value As Boolean)
                _template.MultiSelect = value
            End Set
        End Property

        Public Property SelectionMode As GridViewSelectionMode
            Get
                Return _template.SelectionMode
            End Get
            Set(value As GridViewSelectionMode)
                _template.SelectionMode = value
            End Set
        End Property

        Public Property ShowGroupPanel As Boolean
            Get
                Return _showGroupPanel
            End Get
            Set(value As Boolean)
                _showGroupPanel = value
                UpdatePanels()
            End Set
        End Property

        Public Property AutoSizeRows As Boolean
            Get
                Return _autoSizeRows
            End Get
            Set(value As Boolean)
                _autoSizeRows = value
                _grid.AutoSizeRowsMode = If(value, DataGridViewAutoSizeRowsMode.DisplayedCells, DataGridViewAutoSizeRowsMode.None)
            End Set
        End Property

        ''' <summary>
        ''' These four are plain stored values in this stub and nothing in this class reads them,
        ''' whereas in Telerik EnableHotTracking highlights the row under the mouse and
        ''' EnableCustomFiltering turns on the CustomFiltering event.
        ''' </summary>
        Public Property HideSelection As Boolean
        Public Property ColumnChooserSortOrder As RadSortOrder
        Public Property EnableHotTracking As Boolean = True
        Public Property EnableCustomFiltering As Boolean

        ''' <summary>A caption shown above the grid.</summary>
        Public Property TitleText As String
            Get
                Return _title.Text
            End Get
            Set(value As String)
                _title.Text = If(value, "")
                UpdatePanels()
            End Set
        End Property

        Public ReadOnly Property ActiveEditor As IInputEditor
            Get
                Return _activeEditor
            End Get
        End Property

        Public ReadOnly Property IsInEditMode As Boolean
            Get
                Return _grid.IsCurrentCellInEditMode OrElse _pendingCheck IsNot Nothing
            End Get
        End Property

        ''' <summary>The row of the current cell; setting it moves the current cell and selects the row.</summary>
        Public Property CurrentRow As GridViewRowInfo
            Get
                Dim c = _grid.CurrentCell
                If c Is Nothing Then Return Nothing
                Dim row = DisplayRow(c.RowIndex)
                If TypeOf row Is GridViewDataRowInfo Then Return row
                If _lastCurrentData IsNot Nothing AndAlso _displayIndex.ContainsKey(_lastCurrentData) Then Return _lastCurrentData
                Return Nothing
            End Get
            Set(value As GridViewRowInfo)
                EnsureDisplay()
                If _gridEventDepth > 0 AndAlso (_displayDirty OrElse _columnsDirty) Then
                    _pendingCurrent = value
                    _hasPendingCurrent = True
                    Return
                End If
                If value Is Nothing Then
                    Try
                        _grid.CurrentCell = Nothing
                    Catch ex As InvalidOperationException
                    End Try
                    Return
                End If
                Dim i = DisplayIndexOf(value)
                If i < 0 AndAlso TypeOf value Is GridViewDataRowInfo Then
                    ExpandGroupsOf(value)
                    i = DisplayIndexOf(value)
                End If
                If i < 0 Then Return
                Dim col = FirstVisibleColumnIndex()
                If col < 0 Then Return
                Try
                    _grid.CurrentCell = _grid.Rows(i).Cells(col)
                    _grid.Rows(i).Selected = True
                Catch ex As InvalidOperationException
                End Try
            End Set
        End Property

        Public ReadOnly Property CurrentColumn As GridViewColumn
            Get
                Dim c = _grid.CurrentCell
                If c Is Nothing Then Return Nothing
                Return ColumnOf(c.ColumnIndex)
            End Get
        End Property

        ''' <summary>
        ''' In this stub each read builds a new element that is not drawn anywhere, so setting its
        ''' properties changes nothing on screen, unlike Telerik, where CurrentCell is the displayed
        ''' cell element.
        ''' </summary>
        Public ReadOnly Property CurrentCell As GridDataCellElement
            Get
                Dim c = _grid.CurrentCell
                If c Is Nothing Then Return Nothing
                Dim row = DisplayRow(c.RowIndex)
                Return New GridDataCellElement(ColumnOf(c.ColumnIndex), RowElementFor(row)) With {.Value = If(row Is Nothing, Nothing, row.GetValue(ColumnOf(c.ColumnIndex)))}
            End Get
        End Property

        ''' <summary>The selected data rows, top to bottom.</summary>
        Public ReadOnly Property SelectedRows As GridViewSelectedRowsCollection
            Get
                Dim list As New List(Of GridViewRowInfo)
                Dim indexes As New List(Of Integer)
                For Each r As DataGridViewRow In _grid.SelectedRows
                    indexes.Add(r.Index)
                Next
                If indexes.Count = 0 Then
                    For Each c As DataGridViewCell In _grid.SelectedCells
                        If Not indexes.Contains(c.RowIndex) Then indexes.Add(c.RowIndex)
                    Next
                End If
                indexes.Sort()
                For Each i In indexes
                    Dim row = DisplayRow(i)
                    If TypeOf row Is GridViewDataRowInfo AndAlso Not TypeOf row Is GridViewNewRowInfo Then list.Add(row)
                Next
                Return New GridViewSelectedRowsCollection(list)
            End Get
        End Property

        Public Sub ClearSelection()
            _grid.ClearSelection()
        End Sub

        Public Sub SelectAll()
            If _grid.MultiSelect Then _grid.SelectAll()
        End Sub

        ''' <summary>Commits the open editor; True when nothing blocks it.</summary>
        Public Function EndEdit() As Boolean
            Dim ok = True
            If _pendingCheck IsNot Nothing Then CommitCheck()
            If _grid.IsCurrentCellInEditMode Then ok = _grid.EndEdit()
            Return ok
        End Function

        Public Function CancelEdit() As Boolean
            _pendingCheck = Nothing
            _activeEditor = Nothing
            Return _grid.CancelEdit()
        End Function

        Public Function BeginEdit() As Boolean
            Return _grid.BeginEdit(True)
        End Function

        ''' <summary>Sizes every visible column to its widest text.</summary>
        Public Sub BestFitColumns()
            For Each c In _template.Columns.ToList()
                If c.IsVisible Then BestFitColumn(c)
            Next
        End Sub

        ''' <summary>
        ''' The mode argument is ignored here, so every visible column is fitted in the same way,
        ''' whereas Telerik's BestFitColumns(BestFitColumnMode) uses the mode to choose what it
        ''' measures, such as the header only or the displayed cells.
        ''' </summary>
        Public Sub BestFitColumns(mode As Object)
            BestFitColumns()
        End Sub

        Friend Sub BestFitColumn(column As GridViewColumn)
            Dim dc = TryCast(column, GridViewDataColumn)
            If dc Is Nothing Then Return
            Dim f = _grid.Font
            Dim w = TextRenderer.MeasureText(If(dc.DisplayHeader, ""), f).Width + 24
            Dim n = 0
            For Each r In _template.GetViewRows()
                Dim t = TextOf(r, dc)
                If t <> "" Then w = Math.Max(w, TextRenderer.MeasureText(t, f).Width + 12)
                n += 1
                If n > 1000 Then Exit For
            Next
            If dc.MaxWidth > 0 Then w = Math.Min(w, dc.MaxWidth)
            dc.Width = Math.Max(w, dc.MinWidth)
        End Sub

        Public Overrides Sub Refresh()
            _template.Refresh()
            EnsureDisplay()
            _grid.Invalidate()
            MyBase.Refresh()
        End Sub

        Public Sub BeginUpdate()
            _initCount += 1
        End Sub

        Public Sub EndUpdate()
            If _initCount > 0 Then _initCount -= 1
            If _initCount = 0 Then InvalidateLayout()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _initCount > 0 Then _initCount -= 1
            If _initCount = 0 Then
                _columnsDirty = True
                InvalidateLayout()
            End If
        End Sub

        ' ---------------- calls from the template ----------------

        Friend Sub InvalidateLayout()
            _displayDirty = True
            If _initCount > 0 Then Return
            PostRefresh()
        End Sub

        Private _gridEventDepth As Integer
        Private _pendingCurrent As GridViewRowInfo
        Private _hasPendingCurrent As Boolean

        ''' <summary>Rebuilds what the inner grid shows once the current message is done.</summary>
        Private Sub PostRefresh()
            If IsHandleCreated AndAlso Not _refreshPosted Then
                _refreshPosted = True
                BeginInvoke(New MethodInvoker(Sub()
                                                  _refreshPosted = False
                                                  EnsureDisplay()
                                              End Sub))
            End If
        End Sub

        ''' <summary>Marks that the inner grid is inside an edit or validation step, where its rows must not change.</summary>
        Friend Sub EnterGridEvent()
            _gridEventDepth += 1
        End Sub

        Friend Sub ExitGridEvent()
            _gridEventDepth -= 1
            ' What changed meanwhile is shown once the step is over (it may have held a modal window).
            If _gridEventDepth = 0 AndAlso (_columnsDirty OrElse _displayDirty) Then PostRefresh()
        End Sub

        Friend Sub InvalidateData()
            _grid.Invalidate()
        End Sub

        Friend Sub OnColumnsChanged()
            _columnsDirty = True
            InvalidateLayout()
        End Sub

        Friend Sub OnColumnPropertyChanged(column As GridViewDataColumn, propertyName As String)
            If _columnsDirty Then Return
            Dim dgc = _grid.Columns.Cast(Of DataGridViewColumn)().FirstOrDefault(Function(c) c.Tag Is column)
            If dgc Is Nothing OrElse dgc.Visible <> IsShown(column) Then
                _columnsDirty = True
                InvalidateLayout()
                Return
            End If
            ApplyColumn(dgc, column)
        End Sub

        Friend Sub OnTemplateSettingChanged(name As String)
            If name = "AllowSearchRow" Then UpdatePanels()
            Select Case name
                Case "ShowRowHeaderColumn", "ShowColumnHeaders", "MultiSelect", "AutoSizeColumnsMode", "SelectionMode", "ShowGroupedColumns"
                    _columnsDirty = True
            End Select
            InvalidateLayout()
        End Sub

        Friend Sub OnRowLookChanged(row As GridViewRowInfo)
            Dim i = DisplayIndexOf(row)
            If i >= 0 AndAlso i < _grid.RowCount AndAlso row.HasOwnHeight Then _grid.Rows(i).Height = row.Height
        End Sub

        Friend Sub SetGridBackColor(c As Color)
            _grid.BackgroundColor = c
        End Sub

        Friend Function IsRowSelected(row As GridViewRowInfo) As Boolean
            Dim i = DisplayIndexOf(row)
            Return i >= 0 AndAlso i < _grid.RowCount AndAlso _grid.Rows(i).Selected
        End Function

        Friend Sub SetRowSelected(row As GridViewRowInfo, value As Boolean)
            EnsureDisplay()
            Dim i = DisplayIndexOf(row)
            If i >= 0 AndAlso i < _grid.RowCount Then _grid.Rows(i).Selected = value
        End Sub

        Friend Sub ScrollToRow(row As GridViewRowInfo)
            EnsureDisplay()
            Dim i = DisplayIndexOf(row)
            If i < 0 OrElse i >= _grid.RowCount Then Return
            Try
                If Not _grid.Rows(i).Frozen Then _grid.FirstDisplayedScrollingRowIndex = i
            Catch ex As Exception
            End Try
        End Sub

        Friend Sub OnBindingComplete(kind As ListChangedType)
            InvalidateLayout()
            If _initCount = 0 Then RaiseEvent DataBindingComplete(Me, New GridViewBindingCompleteEventArgs(kind))
        End Sub

        Friend Sub OnFilterChanged(e As NotifyCollectionChangedEventArgs)
            InvalidateLayout()
            RaiseEvent FilterChanged(Me, New GridViewCollectionChangedEventArgs(_template, e.Action, e.NewItems, e.OldItems, e.NewStartingIndex, e.OldStartingIndex, e.PropertyName))
        End Sub

        Friend Function OnRowsChanging(action As NotifyCollectionChangedAction, newItems As IList, oldItems As IList, propertyName As String) As Boolean
            Dim e As New GridViewCollectionChangingEventArgs(_template, action, newItems, oldItems, -1, -1, propertyName)
            RaiseEvent RowsChanging(Me, e)
            Return Not e.Cancel
        End Function

        Friend Sub OnRowsChanged(action As NotifyCollectionChangedAction, newItems As IList, oldItems As IList, propertyName As String)
            _grid.Invalidate()
            RaiseEvent RowsChanged(Me, New GridViewCollectionChangedEventArgs(_template, action, newItems, oldItems, -1, -1, propertyName))
        End Sub

        Friend Sub OnCellValueSet(row As GridViewRowInfo, column As GridViewColumn, fromUser As Boolean)
            _grid.Invalidate()
            If fromUser Then RaiseEvent CellValueChanged(Me, New GridViewCellEventArgs(row, column, _activeEditor))
        End Sub

        Friend Sub OnDataError(row As GridViewRowInfo, column As GridViewColumn, ex As Exception)
            Dim e As New GridViewDataErrorEventArgs(ex, If(column Is Nothing, -1, column.Index), If(row Is Nothing, -1, row.Index))
            RaiseEvent DataError(Me, e)
            If e.ThrowException Then Throw ex
        End Sub

        ' ---------------- building what the inner grid shows ----------------

        Private Sub UpdatePanels()
            _title.Visible = _title.Text <> ""
            _searchPanel.Visible = _template.AllowSearchRow
            If _template.AllowSearchRow Then
                _searchLabel.Text = RadGridLocalizationProvider.Text(RadGridStringId.SearchRowText)
                _searchBox.Left = _searchLabel.Right + 6
            End If
            _groupPanel.Visible = _showGroupPanel
            If _showGroupPanel Then
                If _template.GroupDescriptors.Count = 0 Then
                    _groupPanel.Text = RadGridLocalizationProvider.Text(RadGridStringId.GroupingPanelDefaultMessage)
                Else
                    _groupPanel.Text = String.Join("  >  ", _template.GroupDescriptors.SelectMany(Function(g) g.GroupNames).Select(Function(s)
                                                                                                                                     Dim c = _template.Columns(s.PropertyName)
                                                                                                                                     Return If(c Is Nothing, s.PropertyName, c.DisplayHeader)
                                                                                                                                 End Function))
                End If
            End If
        End Sub

        Private Function FirstVisibleColumnIndex() As Integer
            For Each c As DataGridViewColumn In _grid.Columns
                If c.Visible Then Return c.Index
            Next
            Return -1
        End Function

        Friend Function ColumnOf(dgvIndex As Integer) As GridViewDataColumn
            If dgvIndex < 0 OrElse dgvIndex >= _grid.Columns.Count Then Return Nothing
            Return TryCast(_grid.Columns(dgvIndex).Tag, GridViewDataColumn)
        End Function

        Friend Function DisplayRow(index As Integer) As GridViewRowInfo
            If index < 0 OrElse index >= _display.Count Then Return Nothing
            Return _display(index)
        End Function

        Friend Function DisplayIndexOf(row As GridViewRowInfo) As Integer
            If row Is Nothing Then Return -1
            Dim i As Integer
            If _displayIndex.TryGetValue(row, i) Then Return i
            Return -1
        End Function

        Private Sub ExpandGroupsOf(row As GridViewRowInfo)
            Dim changed = False
            For Each g In _groupRows
                If Not g.IsExpanded AndAlso ContainsRow(g, row) Then
                    g.IsExpanded = True
                    changed = True
                End If
            Next
            If changed Then
                _displayDirty = True
                EnsureDisplay()
            End If
        End Sub

        Private Shared Function ContainsRow(g As GridViewGroupRowInfo, row As GridViewRowInfo) As Boolean
            For Each c In g.ChildRows
                If c Is row Then Return True
                Dim sub1 = TryCast(c, GridViewGroupRowInfo)
                If sub1 IsNot Nothing AndAlso ContainsRow(sub1, row) Then Return True
            Next
            Return False
        End Function

        Private ReadOnly _groupRows As New List(Of GridViewGroupRowInfo)
        Private ReadOnly _groupState As New Dictionary(Of String, Boolean)

        ''' <summary>Brings the inner grid up to date: columns, then the rows it shows.</summary>
        Friend Sub EnsureDisplay()
            If _initCount > 0 OrElse _rebuilding > 0 Then Return
            If _gridEventDepth > 0 Then Return
            If _columnsDirty Then RebuildColumns()
            If Not _displayDirty Then Return
            _rebuilding += 1
            Try
                _displayDirty = False
                UpdatePanels()
                Dim current = If(_grid.CurrentCell Is Nothing, Nothing, DisplayRow(_grid.CurrentCell.RowIndex))
                Dim currentCol = If(_grid.CurrentCell Is Nothing, -1, _grid.CurrentCell.ColumnIndex)
                Dim selected = SelectedRows.ToList()
                If _grid.IsCurrentCellInEditMode Then _grid.CancelEdit()

                Dim list As New List(Of GridViewRowInfo)
                If _template.EnableFiltering AndAlso _template.ShowFilteringRow Then list.Add(_filterRow)
                If _template.AllowAddNewRow AndAlso Not _template.ReadOnly Then list.Add(_newRow)
                Dim viewRows = _template.GetViewRows()
                For Each s In _template.SummaryRowsTop
                    list.Add(New GridViewSummaryRowInfo(_template, s, viewRows))
                Next
                _groupRows.Clear()
                Dim groupCols = _template.GroupDescriptors.SelectMany(Function(g) g.GroupNames).Select(Function(s) _template.Columns(s.PropertyName)).Where(Function(c) c IsNot Nothing).ToList()
                If groupCols.Count > 0 Then
                    AddGroups(list, viewRows, groupCols, 0, "")
                Else
                    list.AddRange(viewRows)
                End If
                For Each s In _template.SummaryRowsBottom
                    list.Add(New GridViewSummaryRowInfo(_template, s, viewRows))
                Next

                If _grid.ColumnCount = 0 Then list.Clear()
                _display = list
                _displayIndex.Clear()
                For i = 0 To list.Count - 1
                    _displayIndex(list(i)) = i
                Next

                _grid.RowTemplate.Height = _tableElement.RowHeight
                If _grid.ColumnHeadersHeight <> _tableElement.TableHeaderHeight Then _grid.ColumnHeadersHeight = _tableElement.TableHeaderHeight
                _grid.AllowUserToResizeRows = _template.AllowRowResize AndAlso Not _autoSizeRows
                _grid.AllowUserToResizeColumns = _template.AllowColumnResize
                If _grid.RowCount <> list.Count Then
                    If list.Count < _grid.RowCount Then _grid.Rows.Clear()
                    If list.Count > _grid.RowCount AndAlso _grid.ColumnCount > 0 Then _grid.Rows.Add(list.Count - _grid.RowCount)
                End If
                Dim frozen = 0
                For i = 0 To list.Count - 1
                    Dim r = list(i)
                    Dim dr = _grid.Rows(i)
                    If TypeOf r Is GridViewFilteringRowInfo Then
                        dr.Height = _tableElement.FilterRowHeight
                    ElseIf TypeOf r Is GridViewGroupRowInfo Then
                        dr.Height = _tableElement.GroupHeaderHeight
                    ElseIf r.HasOwnHeight Then
                        dr.Height = r.Height
                    ElseIf dr.Height <> _tableElement.RowHeight AndAlso Not _autoSizeRows Then
                        dr.Height = _tableElement.RowHeight
                    End If
                    Dim pinned = TypeOf r Is GridViewFilteringRowInfo OrElse TypeOf r Is GridViewNewRowInfo OrElse (TypeOf r Is GridViewSummaryRowInfo AndAlso i < 3 + _template.SummaryRowsTop.Count AndAlso frozen = i)
                    If pinned AndAlso frozen = i Then frozen += 1
                Next
                For i = 0 To list.Count - 1
                    Dim want = i < frozen
                    If _grid.Rows(i).Frozen <> want Then _grid.Rows(i).Frozen = want
                Next
                _grid.ClearSelection()
                If current IsNot Nothing AndAlso _displayIndex.ContainsKey(current) Then
                    Dim i = _displayIndex(current)
                    Dim col = If(currentCol >= 0 AndAlso currentCol < _grid.ColumnCount AndAlso _grid.Columns(currentCol).Visible, currentCol, FirstVisibleColumnIndex())
                    If col >= 0 Then
                        Try
                            _grid.CurrentCell = _grid.Rows(i).Cells(col)
                        Catch ex As InvalidOperationException
                        End Try
                    End If
                ElseIf _grid.CurrentCell IsNot Nothing Then
                    Try
                        _grid.CurrentCell = Nothing
                    Catch ex As InvalidOperationException
                    End Try
                End If
                _grid.ClearSelection()
                For Each r In selected
                    Dim i As Integer
                    If _displayIndex.TryGetValue(r, i) Then _grid.Rows(i).Selected = True
                Next
                RefreshHeaderLooks()
                _grid.Invalidate()
            Finally
                _rebuilding -= 1
            End Try
            If _hasPendingCurrent Then
                _hasPendingCurrent = False
                Dim p = _pendingCurrent
                _pendingCurrent = Nothing
                ClearSelection()
                CurrentRow = p
            End If
        End Sub

        Private Sub AddGroups(list As List(Of GridViewRowInfo), rows As List(Of GridViewRowInfo), groupCols As List(Of GridViewDataColumn), level As Integer, path As String, Optional parent As GridViewGroupRowInfo = Nothing)
            Dim col = groupCols(level)
            ' In this stub groups appear in the order in which their keys first occur among the
            ' view rows, and the sort direction of the GroupNames is not applied, whereas Telerik
            ' orders groups by key in the descriptor's direction.
            Dim groups As New List(Of KeyValuePair(Of String, List(Of GridViewRowInfo)))
            Dim byKey As New Dictionary(Of String, List(Of GridViewRowInfo))
            For Each r In rows
                Dim k = _template.GroupKeyText(r, col)
                Dim l As List(Of GridViewRowInfo) = Nothing
                If Not byKey.TryGetValue(k, l) Then
                    l = New List(Of GridViewRowInfo)
                    byKey(k) = l
                    groups.Add(New KeyValuePair(Of String, List(Of GridViewRowInfo))(k, l))
                End If
                l.Add(r)
            Next
            For Each g In groups
                Dim key = path & "|" & g.Key
                Dim header = col.DisplayHeader & ": " & g.Key & " (" & g.Value.Count.ToString() & ")"
                Dim gr As New GridViewGroupRowInfo(_template, header, level)
                Dim expanded As Boolean
                If _groupState.TryGetValue(key, expanded) Then gr.IsExpanded = expanded
                gr.Tag = key
                _groupRows.Add(gr)
                If parent IsNot Nothing Then parent.ChildRows.Add(gr)
                list.Add(gr)
                If level + 1 < groupCols.Count Then
                    If gr.IsExpanded Then
                        AddGroups(list, g.Value, groupCols, level + 1, key, gr)
                    Else
                        Dim hidden As New List(Of GridViewRowInfo)
                        AddGroups(hidden, g.Value, groupCols, level + 1, key, gr)
                    End If
                Else
                    gr.ChildRows.AddRange(g.Value)
                    If gr.IsExpanded Then list.AddRange(g.Value)
                End If
            Next
        End Sub

        ''' <summary>The search row: cells holding the text are marked, and the current row moves to the next such row.</summary>
        Private Sub Search(findNext As Boolean)
            _searchText = _searchBox.Text.Trim()
            _grid.Invalidate()
            If _searchText = "" Then Return
            EnsureDisplay()
            Dim cols = _template.Columns.Where(Function(c) c.IsVisible).ToList()
            Dim start = 0
            If findNext Then
                Dim cur = CurrentRow
                Dim i = DisplayIndexOf(cur)
                If i >= 0 Then start = i + 1
            End If
            For k = 0 To _display.Count - 1
                Dim i = (start + k) Mod _display.Count
                Dim r = _display(i)
                If TypeOf r Is GridViewDataRowInfo AndAlso Not TypeOf r Is GridViewNewRowInfo AndAlso cols.Any(Function(c) MatchesSearch(TextOf(r, c))) Then
                    ClearSelection()
                    CurrentRow = r
                    ScrollToRow(r)
                    Return
                End If
            Next
        End Sub

        Private Function MatchesSearch(text As String) As Boolean
            If _searchText = "" OrElse String.IsNullOrEmpty(text) Then Return False
            Return text.IndexOf(_searchText, If(_template.CaseSensitive, StringComparison.CurrentCulture, StringComparison.CurrentCultureIgnoreCase)) >= 0
        End Function

        Private Sub ToggleGroup(g As GridViewGroupRowInfo)
            g.IsExpanded = Not g.IsExpanded
            _groupState(CStr(g.Tag)) = g.IsExpanded
            _displayDirty = True
            EnsureDisplay()
        End Sub

        Private Sub RebuildColumns()
            _columnsDirty = False
            _rebuilding += 1
            Try
                If _grid.IsCurrentCellInEditMode Then _grid.CancelEdit()
                _grid.Rows.Clear()
                _grid.Columns.Clear()
                _displayDirty = True
                _grid.RowHeadersVisible = _template.ShowRowHeaderColumn
                _grid.ColumnHeadersVisible = _template.ShowColumnHeaders
                _grid.MultiSelect = _template.MultiSelect
                _grid.SelectionMode = If(_template.SelectionMode = GridViewSelectionMode.CellSelect, DataGridViewSelectionMode.CellSelect, DataGridViewSelectionMode.FullRowSelect)
                _grid.ColumnHeadersHeight = _tableElement.TableHeaderHeight
                Dim groupNames As New HashSet(Of String)(_template.GroupDescriptors.SelectMany(Function(g) g.GroupNames).Select(Function(s) s.PropertyName), StringComparer.OrdinalIgnoreCase)
                For Each c In _template.Columns.OrderBy(Function(x) Not IsShown(x))
                    Dim dgc As New DataGridViewTextBoxColumn()
                    dgc.Tag = c
                    dgc.ValueType = GetType(Object)
                    dgc.SortMode = DataGridViewColumnSortMode.Programmatic
                    ApplyColumn(dgc, c)
                    _grid.Columns.Add(dgc)
                Next
                _grid.AutoSizeColumnsMode = If(_template.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            Finally
                _rebuilding -= 1
            End Try
        End Sub

        ''' <summary>Whether the column is shown: visible and not grouped away. The inner grid holds the hidden
        ''' ones after the shown ones: Mono's DataGridView scrolls sideways by the columns' widths in their
        ''' order and counts hidden ones too, so hidden columns in between keep it from scrolling.</summary>
        Private Function IsShown(c As GridViewDataColumn) As Boolean
            Dim groupedAway = Not _template.ShowGroupedColumns AndAlso _template.GroupDescriptors.SelectMany(Function(g) g.GroupNames).Any(Function(s) String.Equals(s.PropertyName, c.FieldName, StringComparison.OrdinalIgnoreCase))
            Return c.IsVisible AndAlso Not groupedAway
        End Function

        Private Sub ApplyColumn(dgc As DataGridViewColumn, c As GridViewDataColumn)
            dgc.Name = c.Name
            dgc.HeaderText = If(c.DisplayHeader, "")
            dgc.Visible = IsShown(c)
            dgc.MinimumWidth = Math.Max(2, Math.Min(c.MinWidth, c.Width))
            dgc.Width = Math.Max(dgc.MinimumWidth, c.Width)
            dgc.FillWeight = Math.Max(1, c.Width)
            dgc.ReadOnly = c.ReadOnly
            dgc.Resizable = If(c.AllowResize, DataGridViewTriState.True, DataGridViewTriState.False)
            dgc.DefaultCellStyle.Alignment = ToCellAlignment(c.TextAlignment)
            dgc.DefaultCellStyle.WrapMode = If(c.WrapText, DataGridViewTriState.True, DataGridViewTriState.False)
            dgc.HeaderCell.Style.Alignment = ToCellAlignment(c.HeaderTextAlignment)
            Select Case c.SortOrder
                Case RadSortOrder.Ascending : dgc.HeaderCell.SortGlyphDirection = SortOrder.Ascending
                Case RadSortOrder.Descending : dgc.HeaderCell.SortGlyphDirection = SortOrder.Descending
                Case Else : dgc.HeaderCell.SortGlyphDirection = SortOrder.None
            End Select
        End Sub

        Private Shared Function ToCellAlignment(a As ContentAlignment) As DataGridViewContentAlignment
            Return CType(CInt(a), DataGridViewContentAlignment)
        End Function

        Private Sub RefreshHeaderLooks()
            _grid.EnableHeadersVisualStyles = False
            Dim headerRow As New GridTableHeaderRowElement()
            For Each dgc As DataGridViewColumn In _grid.Columns
                Dim c = TryCast(dgc.Tag, GridViewDataColumn)
                Dim el As New GridHeaderCellElement(c, headerRow) With {.Text = dgc.HeaderText, .Value = dgc.HeaderText}
                RaiseEvent ViewCellFormatting(Me, New CellFormattingEventArgs(el))
                dgc.HeaderCell.Style.BackColor = If(el.BackColor <> Color.Empty, el.BackColor, Color.Gainsboro)
                If el.ForeColor <> Color.Empty Then dgc.HeaderCell.Style.ForeColor = el.ForeColor
                If el.Font IsNot Nothing Then dgc.HeaderCell.Style.Font = el.Font
                If el.Text <> dgc.HeaderText AndAlso el.Text IsNot Nothing Then dgc.HeaderText = el.Text
            Next
        End Sub

        Friend Function RowElementFor(row As GridViewRowInfo) As GridRowElement
            If TypeOf row Is GridViewNewRowInfo Then Return New GridNewRowElement(row)
            If TypeOf row Is GridViewFilteringRowInfo Then Return New GridFilterRowElement(row)
            If TypeOf row Is GridViewGroupRowInfo Then Return New GridGroupHeaderRowElement(row)
            If TypeOf row Is GridViewSummaryRowInfo Then Return New GridSummaryRowElement(row)
            Return New GridDataRowElement(row)
        End Function

        Friend Function CellElementFor(row As GridViewRowInfo, column As GridViewDataColumn) As GridCellElement
            Dim re = RowElementFor(row)
            Dim el As GridCellElement
            If TypeOf row Is GridViewFilteringRowInfo Then
                el = New GridFilterCellElement(column, re)
            ElseIf TypeOf row Is GridViewGroupRowInfo Then
                el = New GridGroupContentCellElement(column, re)
            ElseIf TypeOf row Is GridViewSummaryRowInfo Then
                el = New GridSummaryCellElement(column, re)
            ElseIf TypeOf column Is GridViewCommandColumn Then
                el = New GridCommandCellElement(column, re)
            ElseIf TypeOf column Is GridViewCheckBoxColumn Then
                el = New GridCheckBoxCellElement(column, re)
            ElseIf TypeOf column Is GridViewImageColumn Then
                el = New GridImageCellElement(column, re)
            Else
                el = New GridDataCellElement(column, re)
            End If
            If row IsNot Nothing AndAlso column IsNot Nothing Then el.Value = row.GetValue(column)
            Return el
        End Function

        ''' <summary>The text a row shows under a column.</summary>
        Friend Function TextOf(row As GridViewRowInfo, column As GridViewDataColumn) As String
            If row Is Nothing OrElse column Is Nothing Then Return ""
            If TypeOf row Is GridViewSummaryRowInfo Then Return CType(row, GridViewSummaryRowInfo).GetSummaryText(column)
            If TypeOf row Is GridViewGroupRowInfo Then Return ""
            Dim cmd = TryCast(column, GridViewCommandColumn)
            If cmd IsNot Nothing AndAlso TypeOf row Is GridViewDataRowInfo AndAlso Not TypeOf row Is GridViewNewRowInfo Then
                If cmd.UseDefaultText Then Return cmd.DefaultText
                Return column.FormatValue(row.GetValue(column))
            End If
            If TypeOf column Is GridViewCheckBoxColumn AndAlso Not TypeOf row Is GridViewFilteringRowInfo Then Return ""
            If TypeOf row Is GridViewFilteringRowInfo OrElse TypeOf row Is GridViewNewRowInfo Then
                Dim v = row.GetValue(column)
                Return If(v Is Nothing, "", Convert.ToString(v))
            End If
            Return column.FormatValue(row.GetValue(column))
        End Function

        ' ---------------- the inner grid's events ----------------

        Private ReadOnly _altColor As Color = Color.FromArgb(242, 246, 252)

        Friend Sub Grid_CellValueNeeded(e As DataGridViewCellValueEventArgs)
            Dim row = DisplayRow(e.RowIndex)
            Dim col = ColumnOf(e.ColumnIndex)
            If row Is Nothing OrElse col Is Nothing Then Return
            If TypeOf row Is GridViewSummaryRowInfo OrElse TypeOf row Is GridViewGroupRowInfo Then
                e.Value = TextOf(row, col)
            Else
                e.Value = row.GetValue(col)
            End If
        End Sub

        Friend Sub Grid_CellFormatting(e As DataGridViewCellFormattingEventArgs)
            Dim row = DisplayRow(e.RowIndex)
            Dim col = ColumnOf(e.ColumnIndex)
            If row Is Nothing OrElse col Is Nothing Then Return
            Dim text = TextOf(row, col)
            ' A new element is built for each formatting call, so a style set in a CellFormatting
            ' handler never carries over to another cell; Telerik reuses cell elements while
            ' scrolling, so values set there stay until a handler resets them.
            Dim el = CellElementFor(row, col)
            el.Text = text
            Dim isData = TypeOf row Is GridViewDataRowInfo AndAlso Not TypeOf row Is GridViewNewRowInfo
            If isData Then RaiseEvent CellFormatting(Me, New CellFormattingEventArgs(el))
            RaiseEvent ViewCellFormatting(Me, New CellFormattingEventArgs(el))
            e.Value = If(el.Text, "")
            e.FormattingApplied = True
            Dim style = e.CellStyle
            If TypeOf row Is GridViewFilteringRowInfo Then
                style.BackColor = Color.FromArgb(250, 250, 235)
            ElseIf TypeOf row Is GridViewNewRowInfo Then
                style.BackColor = Color.FromArgb(248, 248, 248)
            ElseIf TypeOf row Is GridViewSummaryRowInfo Then
                style.BackColor = Color.FromArgb(235, 235, 235)
                style.Font = New Font(_grid.Font, FontStyle.Bold)
            ElseIf isData AndAlso _template.EnableAlternatingRowColor AndAlso (e.RowIndex Mod 2 = 1) Then
                style.BackColor = _altColor
            End If
            If isData AndAlso _searchText <> "" AndAlso MatchesSearch(text) Then style.BackColor = Color.FromArgb(255, 240, 150)
            If el.BackColor <> Color.Empty Then
                style.BackColor = el.BackColor
                style.SelectionBackColor = Blend(el.BackColor, SystemColors.Highlight)
            End If
            If el.ForeColor <> Color.Empty Then style.ForeColor = el.ForeColor
            If el.Font IsNot Nothing Then style.Font = el.Font
            If el.Padding <> Padding.Empty Then style.Padding = el.Padding
        End Sub

        ''' <summary>The background the formatting events give a data cell (for the exporters); Empty when none.</summary>
        Friend Function FormattedBackColor(row As GridViewRowInfo, col As GridViewDataColumn) As Color
            Dim el = CellElementFor(row, col)
            el.Text = TextOf(row, col)
            RaiseEvent CellFormatting(Me, New CellFormattingEventArgs(el))
            RaiseEvent ViewCellFormatting(Me, New CellFormattingEventArgs(el))
            Return el.BackColor
        End Function

        Private Shared Function Blend(a As Color, b As Color) As Color
            Return Color.FromArgb((CInt(a.R) + b.R) \ 2, (CInt(a.G) + b.G) \ 2, (CInt(a.B) + b.B) \ 2)
        End Function

        Friend Sub Grid_CellPainting(e As DataGridViewCellPaintingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim row = DisplayRow(e.RowIndex)
            Dim col = ColumnOf(e.ColumnIndex)
            If row Is Nothing OrElse col Is Nothing Then Return
            Dim isData = TypeOf row Is GridViewDataRowInfo AndAlso Not TypeOf row Is GridViewNewRowInfo
            If TypeOf row Is GridViewGroupRowInfo Then
                e.PaintBackground(e.CellBounds, False)
                e.Handled = True
                Return
            End If
            If Not isData Then Return
            If TypeOf col Is GridViewCheckBoxColumn Then
                e.PaintBackground(e.CellBounds, True)
                Dim v = row.GetValue(col)
                Dim isChecked = v IsNot Nothing AndAlso Not TypeOf v Is DBNull AndAlso ToBool(v)
                Dim sz = 13
                Dim r As New Rectangle(e.CellBounds.X + (e.CellBounds.Width - sz) \ 2, e.CellBounds.Y + (e.CellBounds.Height - sz) \ 2, sz, sz)
                ControlPaint.DrawCheckBox(e.Graphics, r, If(isChecked, ButtonState.Checked Or ButtonState.Flat, ButtonState.Normal Or ButtonState.Flat))
                e.Handled = True
            ElseIf TypeOf col Is GridViewCommandColumn Then
                Dim cmd = CType(col, GridViewCommandColumn)
                e.PaintBackground(e.CellBounds, True)
                Dim r = Rectangle.Inflate(e.CellBounds, -2, -2)
                ControlPaint.DrawButton(e.Graphics, r, ButtonState.Normal)
                Dim text = TextOf(row, col)
                If cmd.Image IsNot Nothing Then
                    Dim img = cmd.Image
                    Dim h = Math.Min(img.Height, r.Height - 2)
                    Dim w = If(img.Height = 0, 0, img.Width * h \ Math.Max(img.Height, 1))
                    Dim ir As New Rectangle(r.X + (r.Width - w) \ 2, r.Y + (r.Height - h) \ 2, w, h)
                    If text <> "" Then ir.X = r.X + 3
                    e.Graphics.DrawImage(img, ir)
                End If
                If text <> "" Then TextRenderer.DrawText(e.Graphics, text, If(e.CellStyle.Font, _grid.Font), r, SystemColors.ControlText, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                e.Handled = True
            ElseIf TypeOf col Is GridViewImageColumn Then
                e.PaintBackground(e.CellBounds, True)
                Dim img = ImageOf(row.GetValue(col))
                If img IsNot Nothing Then
                    Dim r = Rectangle.Inflate(e.CellBounds, -1, -1)
                    Dim scale = Math.Min(r.Width / Math.Max(img.Width, 1), r.Height / Math.Max(img.Height, 1))
                    Dim w = CInt(img.Width * scale), h = CInt(img.Height * scale)
                    e.Graphics.DrawImage(img, New Rectangle(r.X + (r.Width - w) \ 2, r.Y + (r.Height - h) \ 2, w, h))
                End If
                e.Handled = True
            End If
        End Sub

        Private Shared ReadOnly _imageCache As New Dictionary(Of Object, Image)

        Private Shared Function ImageOf(v As Object) As Image
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
            If TypeOf v Is Image Then Return CType(v, Image)
            Dim cached As Image = Nothing
            If _imageCache.TryGetValue(v, cached) Then Return cached
            Try
                If TypeOf v Is Byte() Then
                    cached = Image.FromStream(New IO.MemoryStream(CType(v, Byte())))
                ElseIf TypeOf v Is String AndAlso IO.File.Exists(CStr(v)) Then
                    cached = Image.FromFile(CStr(v))
                End If
            Catch ex As Exception
                cached = Nothing
            End Try
            If _imageCache.Count > 500 Then _imageCache.Clear()
            _imageCache(v) = cached
            Return cached
        End Function

        Private Shared Function ToBool(v As Object) As Boolean
            If TypeOf v Is Boolean Then Return CBool(v)
            Dim s = Convert.ToString(v).Trim()
            If s = "" Then Return False
            Dim b As Boolean
            If Boolean.TryParse(s, b) Then Return b
            Dim d As Decimal
            If Decimal.TryParse(s, d) Then Return d <> 0
            Return False
        End Function

        Friend Sub Grid_RowPostPaint(e As DataGridViewRowPostPaintEventArgs)
            Dim row = DisplayRow(e.RowIndex)
            If row Is Nothing Then Return
            Dim bounds = e.RowBounds
            If _grid.RowHeadersVisible Then bounds = New Rectangle(bounds.X + _grid.RowHeadersWidth, bounds.Y, bounds.Width - _grid.RowHeadersWidth, bounds.Height)
            Dim width = 0
            For Each c As DataGridViewColumn In _grid.Columns
                If c.Visible Then width += c.Width
            Next
            bounds.Width = Math.Min(bounds.Width, Math.Max(width - _grid.HorizontalScrollingOffset, 0))
            Dim g = TryCast(row, GridViewGroupRowInfo)
            If g IsNot Nothing Then
                Dim el As New GridGroupContentCellElement(Nothing, New GridGroupHeaderRowElement(g)) With {.Text = g.HeaderText}
                RaiseEvent ViewCellFormatting(Me, New CellFormattingEventArgs(el))
                Using b As New SolidBrush(If(el.BackColor <> Color.Empty, el.BackColor, Color.FromArgb(225, 225, 225)))
                    e.Graphics.FillRectangle(b, bounds)
                End Using
                Dim indent = 6 + g.Level * 16
                Dim glyph = If(g.IsExpanded, "▾ ", "▸ ")
                Dim tr As New Rectangle(bounds.X + indent, bounds.Y, Math.Max(bounds.Width - indent, 0), bounds.Height)
                TextRenderer.DrawText(e.Graphics, glyph & If(el.Text, g.HeaderText), New Font(_grid.Font, FontStyle.Bold), tr, If(el.ForeColor <> Color.Empty, el.ForeColor, SystemColors.ControlText), TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                e.Graphics.DrawLine(SystemPens.ControlDark, bounds.Left, bounds.Bottom - 1, bounds.Right, bounds.Bottom - 1)
            ElseIf TypeOf row Is GridViewNewRowInfo AndAlso Not row.Values.Values.Any(Function(v) v IsNot Nothing AndAlso Convert.ToString(v) <> "") AndAlso Not (_grid.IsCurrentCellInEditMode AndAlso _grid.CurrentCell IsNot Nothing AndAlso _grid.CurrentCell.RowIndex = e.RowIndex) Then
                Using b As New SolidBrush(Color.FromArgb(248, 248, 248))
                    e.Graphics.FillRectangle(b, bounds)
                End Using
                TextRenderer.DrawText(e.Graphics, RadGridLocalizationProvider.Text(RadGridStringId.AddNewRowString), _grid.Font, bounds, SystemColors.GrayText, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                e.Graphics.DrawLine(SystemPens.ControlDark, bounds.Left, bounds.Bottom - 1, bounds.Right, bounds.Bottom - 1)
            End If
        End Sub

        Private Function EditAllowed(row As GridViewRowInfo, col As GridViewDataColumn) As Boolean
            If row Is Nothing OrElse col Is Nothing Then Return False
            If TypeOf row Is GridViewFilteringRowInfo Then Return col.AllowFiltering AndAlso Not TypeOf col Is GridViewCommandColumn AndAlso Not TypeOf col Is GridViewImageColumn
            If TypeOf row Is GridViewSummaryRowInfo OrElse TypeOf row Is GridViewGroupRowInfo Then Return False
            If _template.ReadOnly OrElse col.ReadOnly Then Return False
            If TypeOf col Is GridViewCommandColumn OrElse TypeOf col Is GridViewImageColumn Then Return False
            If TypeOf row Is GridViewNewRowInfo Then Return _template.AllowAddNewRow
            Return _template.AllowEditRow
        End Function

        Private Function CreateEditor(col As GridViewDataColumn) As BaseGridEditor
            If TypeOf col Is GridViewCheckBoxColumn Then Return New RadCheckBoxEditor()
            If TypeOf col Is GridViewDateTimeColumn Then Return New RadDateTimeEditor()
            If TypeOf col Is GridViewDecimalColumn Then Return New GridSpinEditor()
            If TypeOf col Is GridViewComboBoxColumn Then Return New RadDropDownListEditor()
            Return New RadTextBoxEditor()
        End Function

        Friend Sub Grid_CellBeginEdit(e As DataGridViewCellCancelEventArgs)
            Dim row = DisplayRow(e.RowIndex)
            Dim col = ColumnOf(e.ColumnIndex)
            If Not EditAllowed(row, col) OrElse (TypeOf col Is GridViewCheckBoxColumn AndAlso Not TypeOf row Is GridViewFilteringRowInfo) Then
                e.Cancel = True
                Return
            End If
            If TypeOf row Is GridViewFilteringRowInfo Then
                _activeEditor = New RadTextBoxEditor()
                Return
            End If
            Dim editor = CreateEditor(col)
            editor.Value = row.GetValue(col)
            Dim args As New GridViewCellCancelEventArgs(row, col, editor)
            _activeEditor = editor
            RaiseEvent CellBeginEdit(Me, args)
            If args.Cancel Then
                e.Cancel = True
                _activeEditor = Nothing
            End If
        End Sub

        Friend Sub Grid_EditingControlShowing(e As DataGridViewEditingControlShowingEventArgs)
            Dim cell = _grid.CurrentCell
            If cell Is Nothing OrElse _activeEditor Is Nothing Then Return
            Dim row = DisplayRow(cell.RowIndex)
            Dim col = ColumnOf(cell.ColumnIndex)
            If row Is Nothing OrElse col Is Nothing Then Return
            Dim raw = row.GetValue(col)
            Dim tb = TryCast(e.Control, TextBox)
            If tb IsNot Nothing AndAlso Not TypeOf row Is GridViewFilteringRowInfo Then
                tb.Text = RawText(raw, col)
                tb.SelectAll()
            End If
            RemoveHandler e.Control.TextChanged, AddressOf EditControl_TextChanged
            AddHandler e.Control.TextChanged, AddressOf EditControl_TextChanged
            _activeEditor.Attach(e.Control)
            If TypeOf row Is GridViewFilteringRowInfo Then Return
            RaiseEvent CellEditorInitialized(Me, New GridViewCellEventArgs(row, col, _activeEditor))
        End Sub

        Private Shared Function RawText(v As Object, col As GridViewDataColumn) As String
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
            If TypeOf v Is Date Then
                Dim d = CDate(v)
                If d.TimeOfDay = TimeSpan.Zero Then Return d.ToShortDateString()
                Return d.ToString()
            End If
            If TypeOf v Is IFormattable Then Return CType(v, IFormattable).ToString(Nothing, If(col.FormatInfo, Globalization.CultureInfo.CurrentCulture))
            Return v.ToString()
        End Function

        Private Sub EditControl_TextChanged(sender As Object, e As EventArgs)
            If _activeEditor Is Nothing OrElse _rebuilding > 0 Then Return
            _activeEditor.RaiseValueChanged()
            RaiseEvent ValueChanged(_activeEditor, EventArgs.Empty)
        End Sub

        Friend Sub Grid_CellParsing(e As DataGridViewCellParsingEventArgs)
            e.ParsingApplied = True
        End Sub

        Friend Sub Grid_CellValuePushed(e As DataGridViewCellValueEventArgs)
            Dim row = DisplayRow(e.RowIndex)
            Dim col = ColumnOf(e.ColumnIndex)
            If row Is Nothing OrElse col Is Nothing Then Return
            Dim editor = _activeEditor
            Try
                row.SetValue(col, e.Value, True)
            Finally
                If _activeEditor Is editor Then _activeEditor = Nothing
            End Try
            If TypeOf row Is GridViewFilteringRowInfo Then InvalidateLayout()
        End Sub

        Friend Sub Grid_CellEndEdit(e As DataGridViewCellEventArgs)
            Dim row = DisplayRow(e.RowIndex)
            Dim col = ColumnOf(e.ColumnIndex)
            Dim editor = _activeEditor
            _activeEditor = Nothing
            If row IsNot Nothing AndAlso col IsNot Nothing AndAlso Not TypeOf row Is GridViewFilteringRowInfo Then RaiseEvent CellEndEdit(Me, New GridViewCellEventArgs(row, col, editor))
        End Sub

        Friend Sub Grid_CellClick(e As DataGridViewCellEventArgs)
            If _rebuilding > 0 Then Return
            If e.RowIndex < 0 Then Return
            Dim row = DisplayRow(e.RowIndex)
            If row Is Nothing Then Return
            Dim g = TryCast(row, GridViewGroupRowInfo)
            If g IsNot Nothing Then
                ToggleGroup(g)
                Return
            End If
            Dim col = ColumnOf(e.ColumnIndex)
            If col Is Nothing Then Return
            Dim el = CellElementFor(row, col)
            RaiseEvent CellClick(el, New GridViewCellEventArgs(row, col, _activeEditor))
            Dim isData = TypeOf row Is GridViewDataRowInfo AndAlso Not TypeOf row Is GridViewNewRowInfo
            If isData AndAlso TypeOf col Is GridViewCommandColumn Then
                RaiseEvent CommandCellClick(el, New GridViewCellEventArgs(row, col, Nothing))
            ElseIf isData AndAlso TypeOf col Is GridViewCheckBoxColumn AndAlso EditAllowed(row, col) Then
                ToggleCheck(row, col)
            End If
        End Sub

        Private Sub ToggleCheck(row As GridViewRowInfo, col As GridViewDataColumn)
            Dim editor As New RadCheckBoxEditor()
            Dim v = row.GetValue(col)
            editor.Value = v IsNot Nothing AndAlso Not TypeOf v Is DBNull AndAlso ToBool(v)
            Dim args As New GridViewCellCancelEventArgs(row, col, editor)
            _activeEditor = editor
            RaiseEvent CellBeginEdit(Me, args)
            If args.Cancel Then
                _activeEditor = Nothing
                Return
            End If
            _pendingCheck = Tuple.Create(row, CType(col, GridViewColumn))
            editor.Value = Not CBool(editor.Value)
            RaiseEvent ValueChanged(editor, EventArgs.Empty)
            If _pendingCheck IsNot Nothing Then CommitCheck()
        End Sub

        Private Sub CommitCheck()
            Dim p = _pendingCheck
            Dim editor = _activeEditor
            _pendingCheck = Nothing
            If p Is Nothing OrElse editor Is Nothing Then Return
            Try
                p.Item1.SetValue(p.Item2, editor.Value, True)
            Finally
                _activeEditor = Nothing
                RaiseEvent CellEndEdit(Me, New GridViewCellEventArgs(p.Item1, p.Item2, editor))
                _grid.Invalidate()
            End Try
        End Sub

        Friend Sub Grid_CellDoubleClick(e As DataGridViewCellEventArgs)
            If e.RowIndex < 0 Then Return
            Dim row = DisplayRow(e.RowIndex)
            Dim col = ColumnOf(e.ColumnIndex)
            If row Is Nothing OrElse TypeOf row Is GridViewGroupRowInfo Then Return
            RaiseEvent CellDoubleClick(CellElementFor(row, col), New GridViewCellEventArgs(row, col, Nothing))
        End Sub

        Friend Sub Grid_ColumnHeaderMouseClick(e As DataGridViewCellMouseEventArgs)
            If e.Button <> MouseButtons.Left OrElse Not _template.EnableSorting Then Return
            Dim col = ColumnOf(e.ColumnIndex)
            If col Is Nothing OrElse Not col.AllowSort OrElse TypeOf col Is GridViewCommandColumn Then Return
            EndEdit()
            Dim field = If(col.FieldName <> "", col.FieldName, col.Name)
            Dim nextOrder As RadSortOrder
            Select Case col.SortOrder
                Case RadSortOrder.None : nextOrder = RadSortOrder.Ascending
                Case RadSortOrder.Ascending : nextOrder = RadSortOrder.Descending
                Case Else : nextOrder = RadSortOrder.None
            End Select
            If (ModifierKeys And Keys.Shift) = 0 Then _template.SortDescriptors.Clear()
            _template.SortDescriptors.Remove(field)
            If nextOrder <> RadSortOrder.None Then _template.SortDescriptors.Add(New SortDescriptor(field, If(nextOrder = RadSortOrder.Ascending, ListSortDirection.Ascending, ListSortDirection.Descending)))
            EnsureDisplay()
        End Sub

        Friend Sub Grid_RowValidating(e As DataGridViewCellCancelEventArgs)
            If _rebuilding > 0 Then Return
            Dim row = DisplayRow(e.RowIndex)
            If row Is Nothing Then Return
            If TypeOf row Is GridViewNewRowInfo Then
                ' The filled-in new row is added to the template without raising UserAddingRow or
                ' UserAddedRow, the events Telerik's grid raises when the user commits a new row.
                If _grid.IsCurrentCellInEditMode Then _grid.EndEdit()
                If row.Values.Values.Any(Function(v) v IsNot Nothing AndAlso Convert.ToString(v) <> "") Then
                    Dim given As New GridViewDataRowInfo(Nothing)
                    For Each kv In row.Values
                        given.Values(kv.Key) = kv.Value
                    Next
                    row.Values.Clear()
                    _template.AddRow(given)
                End If
                Return
            End If
            If Not TypeOf row Is GridViewDataRowInfo Then Return
            Dim args As New RowValidatingEventArgs(row)
            RaiseEvent RowValidating(Me, args)
            If args.Cancel Then e.Cancel = True
        End Sub

        Friend Sub Grid_DataError(e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
            OnDataError(DisplayRow(e.RowIndex), ColumnOf(e.ColumnIndex), e.Exception)
        End Sub

        Friend Sub Grid_KeyDown(e As KeyEventArgs)
            OnKeyDown(e)
            If e.Handled Then Return
            If e.KeyCode = Keys.Delete AndAlso Not _grid.IsCurrentCellInEditMode AndAlso _template.AllowDeleteRow AndAlso Not _template.ReadOnly Then
                Dim rows = SelectedRows.ToArray()
                If rows.Length = 0 Then
                    Dim cur = CurrentRow
                    If TypeOf cur Is GridViewDataRowInfo AndAlso Not TypeOf cur Is GridViewNewRowInfo Then rows = {cur}
                End If
                If rows.Length > 0 Then
                    ' The Delete key removes the rows without raising UserDeletingRow or
                    ' UserDeletedRow, which Telerik's grid raises before and after the user
                    ' deletes rows.
                    _template.RemoveRows(rows)
                    e.Handled = True
                End If
            ElseIf e.KeyCode = Keys.Space AndAlso Not _grid.IsCurrentCellInEditMode AndAlso _grid.CurrentCell IsNot Nothing Then
                Dim row = DisplayRow(_grid.CurrentCell.RowIndex)
                Dim col = ColumnOf(_grid.CurrentCell.ColumnIndex)
                If TypeOf col Is GridViewCheckBoxColumn AndAlso TypeOf row Is GridViewDataRowInfo AndAlso Not TypeOf row Is GridViewNewRowInfo AndAlso EditAllowed(row, col) Then
                    ToggleCheck(row, col)
                    e.Handled = True
                End If
            End If
        End Sub

        Private _lastCurrentData As GridViewRowInfo

        Friend Sub Grid_CurrentCellChanged()
            Dim c = _grid.CurrentCell
            If c Is Nothing Then
                _lastCurrentData = Nothing
            ElseIf TypeOf DisplayRow(c.RowIndex) Is GridViewDataRowInfo Then
                _lastCurrentData = DisplayRow(c.RowIndex)
            End If
            If _rebuilding > 0 Then Return
            If _pendingCheck IsNot Nothing Then CommitCheck()
            RaiseEvent CurrentRowChanged(Me, EventArgs.Empty)
        End Sub

        Friend Sub Grid_ColumnWidthChanged(dgc As DataGridViewColumn)
            If _rebuilding > 0 OrElse _grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill Then Return
            Dim c = TryCast(dgc.Tag, GridViewDataColumn)
            If c IsNot Nothing AndAlso c.Width <> dgc.Width Then c.Width = dgc.Width
        End Sub

        Friend Sub Grid_SelectionChanged()
            If _rebuilding > 0 Then Return
            RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            EnsureDisplay()
        End Sub

        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Visible Then EnsureDisplay()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            If _grid.CanFocus Then _grid.Focus()
        End Sub

        Protected Overrides Sub OnBackColorChanged(e As EventArgs)
            MyBase.OnBackColorChanged(e)
            _grid.BackgroundColor = BackColor
            _title.BackColor = BackColor
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            _grid.Font = Font
            _grid.DefaultCellStyle.Font = Font
            _grid.ColumnHeadersDefaultCellStyle.Font = Font
            _title.Font = New Font(Font, FontStyle.Bold)
            _groupPanel.Font = Font
        End Sub

        Protected Overrides Sub OnForeColorChanged(e As EventArgs)
            MyBase.OnForeColorChanged(e)
            _grid.ForeColor = ForeColor
            _grid.DefaultCellStyle.ForeColor = ForeColor
        End Sub

        ''' <summary>The inner DataGridView (for the exporters and the program's layout code).</summary>
        Friend ReadOnly Property InnerGridView As DataGridView
            Get
                Return _grid
            End Get
        End Property

        ''' <summary>The rows the grid shows, top to bottom (for the exporters).</summary>
        Friend ReadOnly Property DisplayRows As IList(Of GridViewRowInfo)
            Get
                EnsureDisplay()
                Return _display
            End Get
        End Property

        ''' <summary>The DataGridView in virtual mode that paints the grid and takes the user's input.</summary>
        Private Class InnerGrid
            Inherits DataGridView

            Private ReadOnly _owner As RadGridView

            Public Sub New(owner As RadGridView)
                _owner = owner
                VirtualMode = True
                AllowUserToAddRows = False
                AllowUserToDeleteRows = False
                AllowUserToResizeRows = False
                AutoGenerateColumns = False
                RowHeadersWidth = 24
                RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
                ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
                SelectionMode = DataGridViewSelectionMode.FullRowSelect
                MultiSelect = False
                EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
                BackgroundColor = Color.White
                BorderStyle = BorderStyle.FixedSingle
                DoubleBuffered = True
                ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.True
                DefaultCellStyle.SelectionBackColor = Color.FromArgb(255, 214, 120)
                DefaultCellStyle.SelectionForeColor = Color.Black
            End Sub

            Protected Overrides Sub OnCellValueNeeded(e As DataGridViewCellValueEventArgs)
                _owner.Grid_CellValueNeeded(e)
            End Sub

            Protected Overrides Sub OnCellValuePushed(e As DataGridViewCellValueEventArgs)
                _owner.EnterGridEvent()
                Try
                    _owner.Grid_CellValuePushed(e)
                Finally
                    _owner.ExitGridEvent()
                End Try
            End Sub

            Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
                _owner.Grid_CellFormatting(e)
                MyBase.OnCellFormatting(e)
            End Sub

            Protected Overrides Sub OnCellParsing(e As DataGridViewCellParsingEventArgs)
                _owner.Grid_CellParsing(e)
                MyBase.OnCellParsing(e)
            End Sub

            Protected Overrides Sub OnCellPainting(e As DataGridViewCellPaintingEventArgs)
                _owner.Grid_CellPainting(e)
                MyBase.OnCellPainting(e)
            End Sub

            Protected Overrides Sub OnRowPostPaint(e As DataGridViewRowPostPaintEventArgs)
                MyBase.OnRowPostPaint(e)
                _owner.Grid_RowPostPaint(e)
            End Sub

            Protected Overrides Sub OnCellBeginEdit(e As DataGridViewCellCancelEventArgs)
                _owner.EnterGridEvent()
                Try
                    _owner.Grid_CellBeginEdit(e)
                Finally
                    _owner.ExitGridEvent()
                End Try
                If Not e.Cancel Then MyBase.OnCellBeginEdit(e)
            End Sub

            Protected Overrides Sub OnEditingControlShowing(e As DataGridViewEditingControlShowingEventArgs)
                MyBase.OnEditingControlShowing(e)
                _owner.EnterGridEvent()
                Try
                    _owner.Grid_EditingControlShowing(e)
                Finally
                    _owner.ExitGridEvent()
                End Try
            End Sub

            Protected Overrides Sub OnCellEndEdit(e As DataGridViewCellEventArgs)
                MyBase.OnCellEndEdit(e)
                _owner.EnterGridEvent()
                Try
                    _owner.Grid_CellEndEdit(e)
                Finally
                    _owner.ExitGridEvent()
                End Try
            End Sub

            Protected Overrides Sub OnCellClick(e As DataGridViewCellEventArgs)
                MyBase.OnCellClick(e)
                _owner.EnterGridEvent()
                Try
                    _owner.Grid_CellClick(e)
                Finally
                    _owner.ExitGridEvent()
                End Try
            End Sub

            Protected Overrides Sub OnCellDoubleClick(e As DataGridViewCellEventArgs)
                MyBase.OnCellDoubleClick(e)
                _owner.EnterGridEvent()
                Try
                    _owner.Grid_CellDoubleClick(e)
                Finally
                    _owner.ExitGridEvent()
                End Try
            End Sub

            Protected Overrides Sub OnColumnHeaderMouseClick(e As DataGridViewCellMouseEventArgs)
                MyBase.OnColumnHeaderMouseClick(e)
                _owner.Grid_ColumnHeaderMouseClick(e)
            End Sub

            Protected Overrides Sub OnRowValidating(e As DataGridViewCellCancelEventArgs)
                _owner.EnterGridEvent()
                Try
                    _owner.Grid_RowValidating(e)
                Finally
                    _owner.ExitGridEvent()
                End Try
                MyBase.OnRowValidating(e)
            End Sub

            Protected Overrides Sub OnDataError(displayErrorDialogIfNoHandler As Boolean, e As DataGridViewDataErrorEventArgs)
                _owner.Grid_DataError(e)
            End Sub

            Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
                _owner.Grid_KeyDown(e)
                If Not e.Handled Then MyBase.OnKeyDown(e)
            End Sub

            Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
                MyBase.OnCurrentCellChanged(e)
                _owner.Grid_CurrentCellChanged()
            End Sub

            Protected Overrides Sub OnColumnWidthChanged(e As DataGridViewColumnEventArgs)
                MyBase.OnColumnWidthChanged(e)
                _owner.Grid_ColumnWidthChanged(e.Column)
            End Sub

            Protected Overrides Sub OnSelectionChanged(e As EventArgs)
                MyBase.OnSelectionChanged(e)
                _owner.Grid_SelectionChanged()
            End Sub
        End Class
    End Class

End Namespace
