' Stand-in for Telerik UI for WinForms (not served by any registry): the binding navigator.
' A command bar whose buttons move the position of a BindingSource and whose label and text box
' show the position and the count. Rows the designer code builds are used; else it builds its own.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Telerik.WinControls.UI

    ''' <summary>Telerik's binding navigator: first, previous, position, count, next, last (and add,
    ''' delete) over a BindingSource.</summary>
    Public Class RadBindingNavigator
        Inherits RadCommandBar

        Private _source As BindingSource
        Private _countFormat As String = "of {0}"
        Private _moveFirst As RadItem
        Private _movePrevious As RadItem
        Private _moveNext As RadItem
        Private _moveLast As RadItem
        Private _addNew As RadItem
        Private _delete As RadItem
        Private _position As RadItem
        Private _count As RadItem
        Private _wired As Boolean

        Public Sub New()
            MyBase.New()
        End Sub

        Public Property AutoHandleAddNew As Boolean = True

        Public Property BindingSource As BindingSource
            Get
                Return _source
            End Get
            Set(value As BindingSource)
                If _source IsNot Nothing Then
                    RemoveHandler _source.PositionChanged, AddressOf SourceChanged
                    RemoveHandler _source.ListChanged, AddressOf SourceChanged
                    RemoveHandler _source.DataSourceChanged, AddressOf SourceChanged
                End If
                _source = value
                If _source IsNot Nothing Then
                    AddHandler _source.PositionChanged, AddressOf SourceChanged
                    AddHandler _source.ListChanged, AddressOf SourceChanged
                    AddHandler _source.DataSourceChanged, AddressOf SourceChanged
                End If
                EnsureItems()
                ShowState()
            End Set
        End Property

        ''' <summary>The count label's text; {0} is the number of rows.</summary>
        Public Property CountItemFormat As String
            Get
                Return _countFormat
            End Get
            Set(value As String)
                _countFormat = If(value, "{0}")
                ShowState()
            End Set
        End Property

        Public Property MoveFirstItem As RadItem
            Get
                EnsureItems()
                Return _moveFirst
            End Get
            Set(value As RadItem)
                Rewire(_moveFirst, value, AddressOf MoveFirstClicked)
            End Set
        End Property

        Public Property MovePreviousItem As RadItem
            Get
                EnsureItems()
                Return _movePrevious
            End Get
            Set(value As RadItem)
                Rewire(_movePrevious, value, AddressOf MovePreviousClicked)
            End Set
        End Property

        Public Property MoveNextItem As RadItem
            Get
                EnsureItems()
                Return _moveNext
            End Get
            Set(value As RadItem)
                Rewire(_moveNext, value, AddressOf MoveNextClicked)
            End Set
        End Property

        Public Property MoveLastItem As RadItem
            Get
                EnsureItems()
                Return _moveLast
            End Get
            Set(value As RadItem)
                Rewire(_moveLast, value, AddressOf MoveLastClicked)
            End Set
        End Property

        Public Property AddNewItem As RadItem
            Get
                EnsureItems()
                Return _addNew
            End Get
            Set(value As RadItem)
                Rewire(_addNew, value, AddressOf AddNewClicked)
            End Set
        End Property

        Public Property DeleteItem As RadItem
            Get
                EnsureItems()
                Return _delete
            End Get
            Set(value As RadItem)
                Rewire(_delete, value, AddressOf DeleteClicked)
            End Set
        End Property

        Public Property PositionItem As RadItem
            Get
                EnsureItems()
                Return _position
            End Get
            Set(value As RadItem)
                Dim tb = TryCast(_position, CommandBarTextBox)
                If tb IsNot Nothing Then RemoveHandler tb.KeyDown, AddressOf PositionKeyDown
                _position = value
                tb = TryCast(value, CommandBarTextBox)
                If tb IsNot Nothing Then AddHandler tb.KeyDown, AddressOf PositionKeyDown
                ShowState()
            End Set
        End Property

        Public Property CountItem As RadItem
            Get
                EnsureItems()
                Return _count
            End Get
            Set(value As RadItem)
                _count = value
                ShowState()
            End Set
        End Property

        Private Sub Rewire(ByRef field As RadItem, value As RadItem, handler As EventHandler)
            If field IsNot Nothing Then RemoveHandler field.Click, handler
            field = value
            If field IsNot Nothing Then AddHandler field.Click, handler
            ShowState()
        End Sub

        ''' <summary>Takes the items the designer put into the strips (found by their name's ending);
        ''' without any rows, builds the usual two strips itself.</summary>
        Private Sub EnsureItems()
            If IsInitializing Then Return
            If Not _wired AndAlso Rows.Count = 0 Then
                ' The default strips built here label the move, add and delete buttons with text
                ' symbols and give them no images, while Telerik's navigator shows icons on these
                ' buttons.
                Dim first As New CommandBarStripElement() With {.Name = Name & "FirstStrip"}
                first.Items.AddRange(
                    New CommandBarButton() With {.Name = Name & "MoveFirstItem", .Text = "|<", .DrawText = True},
                    New CommandBarButton() With {.Name = Name & "MovePreviousItem", .Text = "<", .DrawText = True},
                    New CommandBarSeparator(),
                    New CommandBarTextBox() With {.Name = Name & "PositionItem"},
                    New CommandBarLabel() With {.Name = Name & "CountItem"},
                    New CommandBarSeparator(),
                    New CommandBarButton() With {.Name = Name & "MoveNextItem", .Text = ">", .DrawText = True},
                    New CommandBarButton() With {.Name = Name & "MoveLastItem", .Text = ">|", .DrawText = True})
                Dim second As New CommandBarStripElement() With {.Name = Name & "SecondStrip"}
                second.Items.AddRange(
                    New CommandBarButton() With {.Name = Name & "AddNewItem", .Text = "+", .DrawText = True},
                    New CommandBarButton() With {.Name = Name & "DeleteItem", .Text = "x", .DrawText = True})
                Dim row As New CommandBarRowElement() With {.Name = Name & "RowElement"}
                row.Strips.AddRange(first, second)
                Rows.Add(row)
            End If
            _wired = True
            For Each row In Rows
                For Each strip In row.Strips
                    For Each item In strip.Items
                        Dim n = If(item.Name, "")
                        If n.EndsWith("MoveFirstItem") AndAlso _moveFirst Is Nothing Then MoveFirstItem = item
                        If n.EndsWith("MovePreviousItem") AndAlso _movePrevious Is Nothing Then MovePreviousItem = item
                        If n.EndsWith("MoveNextItem") AndAlso _moveNext Is Nothing Then MoveNextItem = item
                        If n.EndsWith("MoveLastItem") AndAlso _moveLast Is Nothing Then MoveLastItem = item
                        If n.EndsWith("AddNewItem") AndAlso _addNew Is Nothing Then AddNewItem = item
                        If n.EndsWith("DeleteItem") AndAlso _delete Is Nothing Then DeleteItem = item
                        If n.EndsWith("PositionItem") AndAlso _position Is Nothing Then PositionItem = item
                        If n.EndsWith("CountItem") AndAlso _count Is Nothing Then CountItem = item
                    Next
                Next
            Next
        End Sub

        Public Overrides Sub EndInit()
            MyBase.EndInit()
            EnsureItems()
            ShowState()
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            EnsureItems()
            ShowState()
        End Sub

        Private Sub SourceChanged(sender As Object, e As EventArgs)
            ShowState()
        End Sub

        ''' <summary>Shows position and count and enables the buttons that can move.</summary>
        Private Sub ShowState()
            Dim count = If(_source Is Nothing, 0, _source.Count)
            Dim pos = If(_source Is Nothing, -1, _source.Position)
            If _count IsNot Nothing Then
                Try
                    _count.Text = String.Format(_countFormat, count)
                Catch ex As FormatException
                    _count.Text = _countFormat
                End Try
            End If
            If _position IsNot Nothing Then _position.Text = If(count = 0, "0", (pos + 1).ToString())
            If _moveFirst IsNot Nothing Then _moveFirst.Enabled = pos > 0
            If _movePrevious IsNot Nothing Then _movePrevious.Enabled = pos > 0
            If _moveNext IsNot Nothing Then _moveNext.Enabled = pos < count - 1
            If _moveLast IsNot Nothing Then _moveLast.Enabled = pos < count - 1
            If _delete IsNot Nothing Then _delete.Enabled = count > 0 AndAlso _source IsNot Nothing AndAlso _source.AllowRemove
            If _addNew IsNot Nothing Then _addNew.Enabled = _source IsNot Nothing AndAlso _source.AllowNew
        End Sub

        Private Sub MoveFirstClicked(sender As Object, e As EventArgs)
            If _source IsNot Nothing Then _source.MoveFirst()
        End Sub

        Private Sub MovePreviousClicked(sender As Object, e As EventArgs)
            If _source IsNot Nothing Then _source.MovePrevious()
        End Sub

        Private Sub MoveNextClicked(sender As Object, e As EventArgs)
            If _source IsNot Nothing Then _source.MoveNext()
        End Sub

        Private Sub MoveLastClicked(sender As Object, e As EventArgs)
            If _source IsNot Nothing Then _source.MoveLast()
        End Sub

        Private Sub AddNewClicked(sender As Object, e As EventArgs)
            If _source IsNot Nothing AndAlso AutoHandleAddNew AndAlso _source.AllowNew Then _source.AddNew()
        End Sub

        Private Sub DeleteClicked(sender As Object, e As EventArgs)
            If _source IsNot Nothing AndAlso _source.Count > 0 AndAlso _source.AllowRemove Then _source.RemoveCurrent()
        End Sub

        ''' <summary>Enter in the position box moves to the typed row.</summary>
        Private Sub PositionKeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode <> Keys.Enter OrElse _source Is Nothing Then Return
            Dim n As Integer
            If Integer.TryParse(_position.Text, n) Then _source.Position = Math.Max(0, Math.Min(_source.Count - 1, n - 1))
            ShowState()
        End Sub
    End Class

End Namespace
