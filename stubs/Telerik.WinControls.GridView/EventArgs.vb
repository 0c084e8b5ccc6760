' Stand-in for Telerik UI for WinForms grid (not served by any registry): the arguments of the grid's events.
Imports System.ComponentModel
Imports Telerik.WinControls.Data

Namespace Telerik.WinControls.UI

    ''' <summary>A cell event: the row, the column, the value and the open editor.</summary>
    Public Class GridViewCellEventArgs
        Inherits EventArgs

        Public Sub New(row As GridViewRowInfo, column As GridViewColumn, editor As IInputEditor)
            Me.Row = row
            Me.Column = column
            ActiveEditor = editor
        End Sub

        Public ReadOnly Property Row As GridViewRowInfo
        Public ReadOnly Property Column As GridViewColumn
        Public ReadOnly Property ActiveEditor As IInputEditor

        Public ReadOnly Property ColumnIndex As Integer
            Get
                Return If(Column Is Nothing, -1, Column.Index)
            End Get
        End Property

        Public ReadOnly Property RowIndex As Integer
            Get
                Return If(Row Is Nothing, -1, Row.Index)
            End Get
        End Property

        Public ReadOnly Property Value As Object
            Get
                If Row Is Nothing OrElse Column Is Nothing Then Return Nothing
                Return Row.GetValue(Column)
            End Get
        End Property
    End Class

    ''' <summary>A cell event a handler can cancel (CellBeginEdit).</summary>
    Public Class GridViewCellCancelEventArgs
        Inherits CancelEventArgs

        Public Sub New(row As GridViewRowInfo, column As GridViewColumn, editor As IInputEditor)
            Me.Row = row
            Me.Column = column
            ActiveEditor = editor
        End Sub

        Public ReadOnly Property Row As GridViewRowInfo
        Public ReadOnly Property Column As GridViewColumn
        Public ReadOnly Property ActiveEditor As IInputEditor

        Public ReadOnly Property ColumnIndex As Integer
            Get
                Return If(Column Is Nothing, -1, Column.Index)
            End Get
        End Property

        Public ReadOnly Property RowIndex As Integer
            Get
                Return If(Row Is Nothing, -1, Row.Index)
            End Get
        End Property
    End Class

    ''' <summary>CellFormatting/ViewCellFormatting: the cell element whose looks the handler sets.</summary>
    Public Class CellFormattingEventArgs
        Inherits EventArgs

        Public Sub New(cellElement As GridCellElement)
            Me.CellElement = cellElement
        End Sub

        Public ReadOnly Property CellElement As GridCellElement

        Public ReadOnly Property Row As GridViewRowInfo
            Get
                Return CellElement.RowInfo
            End Get
        End Property

        Public ReadOnly Property Column As GridViewColumn
            Get
                Return CellElement.ColumnInfo
            End Get
        End Property
    End Class

    ''' <summary>Rows are about to change (add, remove, a cell value); Cancel stops it.</summary>
    Public Class GridViewCollectionChangingEventArgs
        Inherits NotifyCollectionChangingEventArgs

        Public Sub New(template As GridViewTemplate, action As NotifyCollectionChangedAction, newItems As IList, oldItems As IList, newStartingIndex As Integer, oldStartingIndex As Integer, propertyName As String)
            MyBase.New(action, newItems, oldItems, newStartingIndex, oldStartingIndex, propertyName)
            GridViewTemplate = template
        End Sub

        Public ReadOnly Property GridViewTemplate As GridViewTemplate
    End Class

    ''' <summary>Rows changed (added, removed, a cell value), or the filter changed.</summary>
    Public Class GridViewCollectionChangedEventArgs
        Inherits NotifyCollectionChangedEventArgs

        Public Sub New(template As GridViewTemplate, action As NotifyCollectionChangedAction, newItems As IList, oldItems As IList, newStartingIndex As Integer, oldStartingIndex As Integer, propertyName As String)
            MyBase.New(action, newItems, oldItems, newStartingIndex, oldStartingIndex, propertyName)
            GridViewTemplate = template
        End Sub

        Public ReadOnly Property GridViewTemplate As GridViewTemplate
    End Class

    ''' <summary>The current row is about to be left; Cancel keeps it.</summary>
    Public Class RowValidatingEventArgs
        Inherits CancelEventArgs

        Public Sub New(row As GridViewRowInfo)
            Me.Row = row
        End Sub

        Public ReadOnly Property Row As GridViewRowInfo
    End Class

    ''' <summary>A value could not be written; ThrowException makes the grid throw it.</summary>
    Public Class GridViewDataErrorEventArgs
        Inherits CancelEventArgs

        Public Sub New(exception As Exception, columnIndex As Integer, rowIndex As Integer)
            Me.Exception = exception
            Me.ColumnIndex = columnIndex
            Me.RowIndex = rowIndex
        End Sub

        Public ReadOnly Property Exception As Exception
        Public ReadOnly Property ColumnIndex As Integer
        Public ReadOnly Property RowIndex As Integer
        Public Property ThrowException As Boolean
    End Class

    ''' <summary>The grid finished binding to its data source.</summary>
    Public Class GridViewBindingCompleteEventArgs
        Inherits EventArgs

        Public Sub New(listChangedType As ListChangedType)
            Me.ListChangedType = listChangedType
        End Sub

        Public ReadOnly Property ListChangedType As ListChangedType
    End Class

    Public Delegate Sub GridViewCellEventHandler(sender As Object, e As GridViewCellEventArgs)
    Public Delegate Sub GridViewCellCancelEventHandler(sender As Object, e As GridViewCellCancelEventArgs)
    Public Delegate Sub CellFormattingEventHandler(sender As Object, e As CellFormattingEventArgs)
    Public Delegate Sub GridViewCollectionChangingEventHandler(sender As Object, e As GridViewCollectionChangingEventArgs)
    Public Delegate Sub GridViewCollectionChangedEventHandler(sender As Object, e As GridViewCollectionChangedEventArgs)
    Public Delegate Sub RowValidatingEventHandler(sender As Object, e As RowValidatingEventArgs)
    Public Delegate Sub GridViewDataErrorEventHandler(sender As Object, e As GridViewDataErrorEventArgs)
    Public Delegate Sub GridViewBindingCompleteEventHandler(sender As Object, e As GridViewBindingCompleteEventArgs)

End Namespace
