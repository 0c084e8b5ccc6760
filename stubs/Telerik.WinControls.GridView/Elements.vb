' Stand-in for Telerik UI for WinForms grid (not served by any registry): the visual elements of grid rows and cells, the table element and the grid element.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Telerik.WinControls.UI

    ''' <summary>A row as shown; its kind tells which row it is (data, new row, header ...).</summary>
    Public Class GridRowElement
        Inherits VisualElement

        Public Sub New()
        End Sub

        Friend Sub New(row As GridViewRowInfo)
            RowInfo = row
        End Sub

        Public Property RowInfo As GridViewRowInfo
    End Class

    Public Class GridViewRowElement
        Inherits GridRowElement

        Public Sub New()
        End Sub

        Friend Sub New(row As GridViewRowInfo)
            MyBase.New(row)
        End Sub
    End Class

    Public Class GridDataRowElement
        Inherits GridViewRowElement

        Public Sub New()
        End Sub

        Friend Sub New(row As GridViewRowInfo)
            MyBase.New(row)
        End Sub
    End Class

    Public Class GridNewRowElement
        Inherits GridDataRowElement

        Public Sub New()
        End Sub

        Friend Sub New(row As GridViewRowInfo)
            MyBase.New(row)
        End Sub
    End Class

    Public Class GridTableHeaderRowElement
        Inherits GridViewRowElement
    End Class

    Public Class GridFilterRowElement
        Inherits GridViewRowElement

        Friend Sub New(row As GridViewRowInfo)
            MyBase.New(row)
        End Sub
    End Class

    Public Class GridGroupHeaderRowElement
        Inherits GridViewRowElement

        Friend Sub New(row As GridViewRowInfo)
            MyBase.New(row)
        End Sub
    End Class

    Public Class GridSummaryRowElement
        Inherits GridViewRowElement

        Friend Sub New(row As GridViewRowInfo)
            MyBase.New(row)
        End Sub
    End Class

    ''' <summary>A cell as shown. Handlers of CellFormatting set its looks; the grid paints with them.</summary>
    Public Class GridCellElement
        Inherits VisualElement

        Public Sub New()
        End Sub

        Public Sub New(column As GridViewColumn, row As GridRowElement)
            ColumnInfo = column
            RowElement = row
        End Sub

        Public Property ColumnInfo As GridViewColumn
        Public Property RowElement As GridRowElement
        Public Property Value As Object
        Public Property DrawFill As Boolean
        Public Property DrawBorder As Boolean = True

        Public ReadOnly Property RowInfo As GridViewRowInfo
            Get
                Return If(RowElement Is Nothing, Nothing, RowElement.RowInfo)
            End Get
        End Property

        Public ReadOnly Property ColumnIndex As Integer
            Get
                Return If(ColumnInfo Is Nothing, -1, ColumnInfo.Index)
            End Get
        End Property

        Public ReadOnly Property RowIndex As Integer
            Get
                Return If(RowInfo Is Nothing, -1, RowInfo.Index)
            End Get
        End Property

        Public ReadOnly Property IsCurrent As Boolean
            Get
                ' A cell counts as current here whenever its row is current, whatever its column;
                ' in the library only the current cell itself, at the current row and the current
                ' column, is current.
                Return RowInfo IsNot Nothing AndAlso RowInfo.IsCurrent
            End Get
        End Property

        Public ReadOnly Property IsSelected As Boolean
            Get
                Return RowInfo IsNot Nothing AndAlso RowInfo.IsSelected
            End Get
        End Property
    End Class

    Public Class GridDataCellElement
        Inherits GridCellElement

        Public Sub New(column As GridViewColumn, row As GridRowElement)
            MyBase.New(column, row)
        End Sub
    End Class

    Public Class GridCommandCellElement
        Inherits GridDataCellElement

        Public Sub New(column As GridViewColumn, row As GridRowElement)
            MyBase.New(column, row)
        End Sub
    End Class

    Public Class GridCheckBoxCellElement
        Inherits GridDataCellElement

        Public Sub New(column As GridViewColumn, row As GridRowElement)
            MyBase.New(column, row)
        End Sub
    End Class

    Public Class GridImageCellElement
        Inherits GridDataCellElement

        Public Sub New(column As GridViewColumn, row As GridRowElement)
            MyBase.New(column, row)
        End Sub
    End Class

    Public Class GridHeaderCellElement
        Inherits GridCellElement

        Public Sub New(column As GridViewColumn, row As GridRowElement)
            MyBase.New(column, row)
        End Sub
    End Class

    Public Class GridFilterCellElement
        Inherits GridCellElement

        Public Sub New(column As GridViewColumn, row As GridRowElement)
            MyBase.New(column, row)
        End Sub
    End Class

    Public Class GridGroupContentCellElement
        Inherits GridCellElement

        Public Sub New(column As GridViewColumn, row As GridRowElement)
            MyBase.New(column, row)
        End Sub
    End Class

    Public Class GridSummaryCellElement
        Inherits GridCellElement

        Public Sub New(column As GridViewColumn, row As GridRowElement)
            MyBase.New(column, row)
        End Sub
    End Class

    ''' <summary>The table part of a grid: row heights and scrolling.</summary>
    Public Class GridTableElement
        Inherits VisualElement

        Private ReadOnly _grid As RadGridView
        Private _rowHeight As Integer = 24
        Private _headerHeight As Integer = 26
        Private _filterRowHeight As Integer = 24
        Private _groupHeaderHeight As Integer = 26

        Friend Sub New(grid As RadGridView)
            _grid = grid
        End Sub

        Public ReadOnly Property MasterTemplate As MasterGridViewTemplate
            Get
                Return _grid.MasterTemplate
            End Get
        End Property

        Public ReadOnly Property ViewTemplate As GridViewTemplate
            Get
                ' ViewTemplate always gives the master template here, while in the library the
                ' table element of a child view gives that view's template.
                Return _grid.MasterTemplate
            End Get
        End Property

        Public Property RowHeight As Integer
            Get
                Return _rowHeight
            End Get
            Set(value As Integer)
                _rowHeight = Math.Max(value, 1)
                _grid.InvalidateLayout()
            End Set
        End Property

        Public Property TableHeaderHeight As Integer
            Get
                Return _headerHeight
            End Get
            Set(value As Integer)
                _headerHeight = Math.Max(value, 1)
                _grid.InvalidateLayout()
            End Set
        End Property

        Public Property FilterRowHeight As Integer
            Get
                Return _filterRowHeight
            End Get
            Set(value As Integer)
                _filterRowHeight = Math.Max(value, 1)
                _grid.InvalidateLayout()
            End Set
        End Property

        Public Property GroupHeaderHeight As Integer
            Get
                Return _groupHeaderHeight
            End Get
            Set(value As Integer)
                _groupHeaderHeight = Math.Max(value, 1)
                _grid.InvalidateLayout()
            End Set
        End Property

        ''' <summary>
        ''' RowSpacing is only stored here: unlike the height setters it does not call
        ''' InvalidateLayout, whereas in the library it sets the space between rows.
        ''' </summary>
        Public Property RowSpacing As Integer

        ''' <summary>Scrolls so that the row is in sight.</summary>
        Public Sub ScrollToRow(row As GridViewRowInfo)
            _grid.ScrollToRow(row)
        End Sub

        ''' <summary>Scrolls to the row at this position of the view (0 is the top).</summary>
        Public Sub ScrollToRow(rowIndex As Integer)
            Dim rows = _grid.MasterTemplate.GetViewRows()
            If rowIndex >= 0 AndAlso rowIndex < rows.Count Then _grid.ScrollToRow(rows(rowIndex))
        End Sub

        Public Sub Update()
            _grid.Refresh()
        End Sub
    End Class

    ''' <summary>The whole grid as an element; its BackColor is the grid's background.</summary>
    Public Class RadGridViewElement
        Inherits VisualElement

        Private ReadOnly _grid As RadGridView

        Friend Sub New(grid As RadGridView)
            _grid = grid
        End Sub

        Public ReadOnly Property TableElement As GridTableElement
            Get
                Return _grid.TableElement
            End Get
        End Property

        Protected Overrides Sub OnPropertyChanged(name As String)
            MyBase.OnPropertyChanged(name)
            If name = "BackColor" AndAlso BackColor <> Color.Empty Then _grid.SetGridBackColor(BackColor)
        End Sub
    End Class

End Namespace
