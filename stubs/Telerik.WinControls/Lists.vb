' Stand-in for Telerik UI for WinForms (not served by any registry): drop-down list and list control.
' RadDropDownList is a WinForms ComboBox and RadListControl a ListBox; both keep Telerik's item model
' (RadListDataItem with Text and Value) and raise SelectedIndexChanged with the new position.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.Primitives
Imports Telerik.WinControls.UI.Data

Namespace Telerik.WinControls.UI.Data

    ''' <summary>Event args of a position change: the new position.</summary>
    Public Class PositionChangedEventArgs
        Inherits EventArgs

        Public Sub New(position As Integer)
            Me.Position = position
        End Sub

        Public ReadOnly Property Position As Integer
    End Class

    Public Delegate Sub PositionChangedEventHandler(sender As Object, e As PositionChangedEventArgs)

    Public Class PositionChangingCancelEventArgs
        Inherits CancelEventArgs

        Public Sub New(position As Integer)
            Me.Position = position
        End Sub

        Public ReadOnly Property Position As Integer
    End Class

    Public Delegate Sub PositionChangingEventHandler(sender As Object, e As PositionChangingCancelEventArgs)

End Namespace

Namespace Telerik.WinControls

    Public Enum RadDropDownStyle
        DropDown = 0
        DropDownList = 1
    End Enum

End Namespace

Namespace Telerik.WinControls.UI

    Public Enum SuggestMode
        Append = 0
        Contains = 1
        StartsWith = 2
    End Enum

    Public Enum SizingMode
        None = 0
        RightBottom = 1
        UpDown = 2
        UpDownAndRightBottom = 3
    End Enum

    ''' <summary>What a list control does for its item collection.</summary>
    Friend Interface IListItemsHost
        ReadOnly Property IsBound As Boolean
        Function BoundItems() As List(Of RadListDataItem)
        Sub HostInsert(index As Integer, item As RadListDataItem)
        Sub HostRemoveAt(index As Integer)
        Sub HostClear()
        Sub HostRefresh(item As RadListDataItem)
        Sub HostSetSelected(item As RadListDataItem, selected As Boolean)
        Function HostIsSelected(item As RadListDataItem) As Boolean
    End Interface

    ''' <summary>One entry of a list: its text, its value and, when bound, the data object behind it.</summary>
    Public Class RadListDataItem
        Private _text As String = ""
        Private _value As Object
        Private _hasValue As Boolean

        Public Sub New()
        End Sub

        Public Sub New(text As String)
            _text = If(text, "")
        End Sub

        Public Sub New(text As String, value As Object)
            _text = If(text, "")
            Me.Value = value
        End Sub

        Friend Property Host As IListItemsHost

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                If Host IsNot Nothing Then Host.HostRefresh(Me)
            End Set
        End Property

        ''' <summary>The value; an unbound item without one answers with its text.</summary>
        Public Property Value As Object
            Get
                If _hasValue Then Return _value
                Return _text
            End Get
            Set(value As Object)
                _value = value
                _hasValue = True
            End Set
        End Property

        Public Property DataBoundItem As Object
        Public Property Tag As Object
        ''' <summary>
        ''' Font, ForeColor, BackColor and Image are only kept on the item in this stub. The
        ''' WinForms list draws each entry from its ToString text alone, whereas Telerik draws the
        ''' visual item with these settings.
        ''' </summary>
        Public Property Font As Font
        Public Property ForeColor As Color = Color.Empty
        Public Property BackColor As Color = Color.Empty
        Public Property Image As Image
        Public Property Enabled As Boolean = True
        Public Property TextAlignment As ContentAlignment = ContentAlignment.MiddleLeft
        Public Property Height As Integer = -1

        Public Property Selected As Boolean
            Get
                Return Host IsNot Nothing AndAlso Host.HostIsSelected(Me)
            End Get
            Set(value As Boolean)
                If Host IsNot Nothing Then Host.HostSetSelected(Me, value)
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return _text
        End Function
    End Class

    ''' <summary>The items of a list; adding and removing shows in the WinForms list at once.</summary>
    Public Class RadListDataItemCollection
        Implements IList(Of RadListDataItem)

        Private ReadOnly _items As New List(Of RadListDataItem)
        Private ReadOnly _host As IListItemsHost

        Friend Sub New(host As IListItemsHost)
            _host = host
        End Sub

        ''' <summary>Unbound: the items added; bound: the items made from the data source.</summary>
        Private ReadOnly Property Current As List(Of RadListDataItem)
            Get
                If _host.IsBound Then Return _host.BoundItems()
                Return _items
            End Get
        End Property

        Private Sub CheckUnbound()
            If _host.IsBound Then Throw New InvalidOperationException("Items cannot be changed while a DataSource is set.")
        End Sub

        Default Public Property Item(index As Integer) As RadListDataItem Implements IList(Of RadListDataItem).Item
            Get
                Return Current(index)
            End Get
            Set(value As RadListDataItem)
                CheckUnbound()
                RemoveAt(index)
                Insert(index, value)
            End Set
        End Property

        Public ReadOnly Property Count As Integer Implements ICollection(Of RadListDataItem).Count
            Get
                Return Current.Count
            End Get
        End Property

        Public ReadOnly Property IsReadOnly As Boolean Implements ICollection(Of RadListDataItem).IsReadOnly
            Get
                Return _host.IsBound
            End Get
        End Property

        Public Sub Add(item As RadListDataItem) Implements ICollection(Of RadListDataItem).Add
            Insert(Count, item)
        End Sub

        Public Function Add(text As String) As RadListDataItem
            Dim it As New RadListDataItem(text)
            Add(it)
            Return it
        End Function

        Public Sub AddRange(items As IEnumerable(Of RadListDataItem))
            For Each it In items.ToList()
                Add(it)
            Next
        End Sub

        Public Sub AddRange(ParamArray items As RadListDataItem())
            AddRange(DirectCast(items, IEnumerable(Of RadListDataItem)))
        End Sub

        Public Sub AddRange(texts As IEnumerable(Of String))
            For Each t In texts.ToList()
                Add(t)
            Next
        End Sub

        Public Sub Insert(index As Integer, item As RadListDataItem) Implements IList(Of RadListDataItem).Insert
            CheckUnbound()
            If item Is Nothing Then Throw New ArgumentNullException(NameOf(item))
            _items.Insert(index, item)
            item.Host = _host
            _host.HostInsert(index, item)
        End Sub

        Public Sub Insert(index As Integer, text As String)
            Insert(index, New RadListDataItem(text))
        End Sub

        Public Function Remove(item As RadListDataItem) As Boolean Implements ICollection(Of RadListDataItem).Remove
            CheckUnbound()
            Dim i = _items.IndexOf(item)
            If i < 0 Then Return False
            RemoveAt(i)
            Return True
        End Function

        Public Sub RemoveAt(index As Integer) Implements IList(Of RadListDataItem).RemoveAt
            CheckUnbound()
            Dim it = _items(index)
            _items.RemoveAt(index)
            _host.HostRemoveAt(index)
            it.Host = Nothing
        End Sub

        Public Sub Clear() Implements ICollection(Of RadListDataItem).Clear
            CheckUnbound()
            For Each it In _items
                it.Host = Nothing
            Next
            _items.Clear()
            _host.HostClear()
        End Sub

        Public Function IndexOf(item As RadListDataItem) As Integer Implements IList(Of RadListDataItem).IndexOf
            Return Current.IndexOf(item)
        End Function

        Public Function Contains(item As RadListDataItem) As Boolean Implements ICollection(Of RadListDataItem).Contains
            Return Current.Contains(item)
        End Function

        Public Sub CopyTo(array() As RadListDataItem, arrayIndex As Integer) Implements ICollection(Of RadListDataItem).CopyTo
            Current.CopyTo(array, arrayIndex)
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of RadListDataItem) Implements IEnumerable(Of RadListDataItem).GetEnumerator
            Return Current.ToList().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>Makes RadListDataItems for the objects of a bound WinForms list, kept per object.</summary>
    Friend Class BoundItemCache
        Private ReadOnly _made As New Dictionary(Of Object, RadListDataItem)(New ReferenceComparer())

        Private Class ReferenceComparer
            Implements IEqualityComparer(Of Object)

            Public Overloads Function Equals(x As Object, y As Object) As Boolean Implements IEqualityComparer(Of Object).Equals
                Return ReferenceEquals(x, y)
            End Function

            Public Overloads Function GetHashCode(obj As Object) As Integer Implements IEqualityComparer(Of Object).GetHashCode
                Return Runtime.CompilerServices.RuntimeHelpers.GetHashCode(obj)
            End Function
        End Class

        Public Function Items(list As ListControl, objects As IList, host As IListItemsHost, valueMember As String) As List(Of RadListDataItem)
            Dim result As New List(Of RadListDataItem)
            Dim seen As New HashSet(Of Object)(New ReferenceComparer())
            For Each o In objects
                If o Is Nothing Then Continue For
                Dim it As RadListDataItem = Nothing
                If Not _made.TryGetValue(o, it) Then
                    it = New RadListDataItem() With {.DataBoundItem = o, .Host = host}
                    _made(o) = it
                End If
                it.Text = list.GetItemText(o)
                it.Value = If(String.IsNullOrEmpty(valueMember), o, FieldValue(o, valueMember))
                seen.Add(o)
                result.Add(it)
            Next
            For Each k In _made.Keys.ToList()
                If Not seen.Contains(k) Then _made.Remove(k)
            Next
            Return result
        End Function

        Private Shared Function FieldValue(o As Object, member As String) As Object
            Dim prop = TypeDescriptor.GetProperties(o).Find(member, True)
            If prop Is Nothing Then Return o
            Return prop.GetValue(o)
        End Function
    End Class

    ''' <summary>The arrow button of a drop-down list.</summary>
    Public Class RadDropDownListArrowButtonElement
        Inherits RadItem

        Public Sub New()
            Fill = AddChild(New FillPrimitive())
            Border = AddChild(New BorderPrimitive())
        End Sub

        Public ReadOnly Property Fill As FillPrimitive
        Public ReadOnly Property Border As BorderPrimitive
    End Class

    ''' <summary>The text part of a drop-down list.</summary>
    Public Class RadDropDownTextBoxElement
        Inherits RadItem

        Public Sub New()
            Fill = AddChild(New FillPrimitive())
            Border = AddChild(New BorderPrimitive())
        End Sub

        Public ReadOnly Property Fill As FillPrimitive
        Public ReadOnly Property Border As BorderPrimitive
    End Class

    ''' <summary>The list part of a list element.</summary>
    Public Class RadListElement
        Inherits VisualElement

        Private _itemHeight As Integer = 18
        Friend Applied As Action(Of Integer)

        Public Property ItemHeight As Integer
            Get
                Return _itemHeight
            End Get
            Set(value As Integer)
                _itemHeight = value
                If Applied IsNot Nothing Then Applied(value)
            End Set
        End Property
    End Class

    ''' <summary>How a drop-down list suggests items while the user types; the WinForms list offers
    ''' the items that start with the typed text, whatever the mode.</summary>
    Public Class AutoCompleteSuggestHelper
        Public Property SuggestMode As SuggestMode = SuggestMode.StartsWith
        Public ReadOnly Property DropDownList As New RadDropDownListElement()
    End Class

    ''' <summary>The element of a drop-down list.</summary>
    Public Class RadDropDownListElement
        Inherits RadItem

        Private ReadOnly _combo As ComboBox

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(combo As ComboBox)
            _combo = combo
            OwnerControl = combo
            ArrowButton = AddChild(New RadDropDownListArrowButtonElement())
            TextBox = AddChild(New RadDropDownTextBoxElement())
            ListElement = AddChild(New RadListElement())
            If combo IsNot Nothing Then
                ListElement.Applied = Sub(h) If h > 0 Then combo.ItemHeight = h
                AddHandler TextBox.Fill.PropertyChanged,
                    Sub(s, e)
                        If e.PropertyName = "BackColor" AndAlso Not TextBox.Fill.BackColor.IsEmpty AndAlso TextBox.Fill.BackColor.A = 255 Then combo.BackColor = TextBox.Fill.BackColor
                    End Sub
            End If
        End Sub

        Public ReadOnly Property ArrowButton As RadDropDownListArrowButtonElement
        Public ReadOnly Property TextBox As RadDropDownTextBoxElement
        Public ReadOnly Property ListElement As RadListElement

        Private _suggest As AutoCompleteSuggestHelper

        Public ReadOnly Property AutoCompleteSuggest As AutoCompleteSuggestHelper
            Get
                If _suggest Is Nothing Then _suggest = New AutoCompleteSuggestHelper()
                Return _suggest
            End Get
        End Property

        Public Property DropDownHeight As Integer
            Get
                Return If(_combo Is Nothing, GetProp("DropDownHeight", 106), _combo.DropDownHeight)
            End Get
            Set(value As Integer)
                If _combo IsNot Nothing Then
                    If value > 0 Then _combo.DropDownHeight = value
                Else
                    SetProp("DropDownHeight", value)
                End If
            End Set
        End Property

        Public Property DropDownWidth As Integer
            Get
                Return If(_combo Is Nothing, GetProp("DropDownWidth", 0), _combo.DropDownWidth)
            End Get
            Set(value As Integer)
                If _combo IsNot Nothing Then
                    If value > 0 Then _combo.DropDownWidth = value
                Else
                    SetProp("DropDownWidth", value)
                End If
            End Set
        End Property

        Public Property ItemHeight As Integer
            Get
                Return ListElement.ItemHeight
            End Get
            Set(value As Integer)
                ListElement.ItemHeight = value
            End Set
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return If(_combo Is Nothing, -1, _combo.SelectedIndex)
            End Get
            Set(value As Integer)
                If _combo IsNot Nothing Then _combo.SelectedIndex = value
            End Set
        End Property
    End Class

    ''' <summary>Telerik's drop-down list: a WinForms ComboBox with RadListDataItems and a
    ''' SelectedIndexChanged that carries the new position.</summary>
    Public Class RadDropDownList
        Inherits ComboBox
        Implements ISupportInitialize, IListItemsHost

        Private _seeThrough As Boolean

        ''' <summary>Telerik controls take a transparent background (their fill is drawn over it); the
        ''' WinForms control cannot show through, so it keeps its colour and reports the transparent one.</summary>
        Public Overrides Property BackColor As Color
            Get
                Return If(_seeThrough, Color.Transparent, MyBase.BackColor)
            End Get
            Set(value As Color)
                _seeThrough = (value.A < 255 AndAlso Not value.IsEmpty)
                If Not _seeThrough Then MyBase.BackColor = value
            End Set
        End Property

        Private ReadOnly _items As RadListDataItemCollection
        Private ReadOnly _root As RootRadElement
        Private ReadOnly _element As RadDropDownListElement
        Private ReadOnly _cache As New BoundItemCache()

        Public Shadows Event SelectedIndexChanged As PositionChangedEventHandler
        ''' <summary>
        ''' SelectedIndexChanging is never raised in this stub, so handlers can neither see nor
        ''' cancel a change. Telerik raises it before the selection moves and keeps the old position
        ''' when Cancel is set.
        ''' </summary>
        Public Event SelectedIndexChanging As PositionChangingEventHandler

        Public Sub New()
            _items = New RadListDataItemCollection(Me)
            _element = New RadDropDownListElement(Me)
            _root = RadControlSupport.MakeRoot(Me, _element)
        End Sub

        ''' <summary>
        ''' ThemeName is only stored here, and no theme is loaded or applied. In Telerik, setting it
        ''' restyles the control with the named theme.
        ''' </summary>
        Public Property ThemeName As String = ""
        ''' <summary>
        ''' NullText is kept but never shown in this stub. Telerik draws it in the editor as a hint
        ''' while the text is empty.
        ''' </summary>
        Public Property NullText As String = ""
        Public Property EnableAlternatingItemColor As Boolean
        ''' <summary>
        ''' DropDownAnimationEnabled is only stored. The ComboBox opens its list the same way
        ''' whatever the value, while Telerik animates the popup when it is true.
        ''' </summary>
        Public Property DropDownAnimationEnabled As Boolean = True
        Public Property ShowImageInEditorArea As Boolean = True
        Public Property CaseSensitive As Boolean
        Public Property DropDownSizingMode As SizingMode
        Public Property DropDownMinSize As Size
        Public Property DropDownMaxSize As Size

        Public ReadOnly Property RootElement As RootRadElement
            Get
                Return _root
            End Get
        End Property

        Public ReadOnly Property DropDownListElement As RadDropDownListElement
            Get
                Return _element
            End Get
        End Property

        Public ReadOnly Property ListElement As RadListElement
            Get
                Return _element.ListElement
            End Get
        End Property

        Public Function GetChildAt(index As Integer) As RadElement
            Return _root.GetChildAt(index)
        End Function

        Public Shadows ReadOnly Property Items As RadListDataItemCollection
            Get
                Return _items
            End Get
        End Property

        Public Shadows Property DropDownStyle As RadDropDownStyle
            Get
                Return If(MyBase.DropDownStyle = ComboBoxStyle.DropDownList, RadDropDownStyle.DropDownList, RadDropDownStyle.DropDown)
            End Get
            Set(value As RadDropDownStyle)
                MyBase.DropDownStyle = If(value = RadDropDownStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

        ''' <summary>Autocomplete over the list's own items.</summary>
        Public Shadows Property AutoCompleteMode As AutoCompleteMode
            Get
                Return MyBase.AutoCompleteMode
            End Get
            Set(value As AutoCompleteMode)
                MyBase.AutoCompleteMode = value
                If value <> AutoCompleteMode.None Then MyBase.AutoCompleteSource = AutoCompleteSource.ListItems
            End Set
        End Property

        Public Property SortStyle As SortStyle
            Get
                Return If(Sorted, SortStyle.Ascending, SortStyle.None)
            End Get
            Set(value As SortStyle)
                If DataSource Is Nothing Then Sorted = (value <> SortStyle.None)
            End Set
        End Property

        Public Shadows Property SelectedItem As RadListDataItem
            Get
                Dim i = SelectedIndex
                If i < 0 OrElse i >= _items.Count Then Return Nothing
                Return _items(i)
            End Get
            Set(value As RadListDataItem)
                SelectedIndex = If(value Is Nothing, -1, _items.IndexOf(value))
            End Set
        End Property

        ''' <summary>Bound: the value member of the selected row; unbound: the selected item's Value.</summary>
        Public Shadows Property SelectedValue As Object
            Get
                If DataSource IsNot Nothing Then Return MyBase.SelectedValue
                Dim it = SelectedItem
                Return If(it Is Nothing, Nothing, it.Value)
            End Get
            Set(value As Object)
                If DataSource IsNot Nothing Then
                    MyBase.SelectedValue = value
                    Return
                End If
                For i = 0 To _items.Count - 1
                    If Object.Equals(_items(i).Value, value) Then
                        SelectedIndex = i
                        Return
                    End If
                Next
                SelectedIndex = -1
            End Set
        End Property

        ''' <summary>Setting the text selects the item with that text; a text no item has leaves nothing selected.</summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                If String.IsNullOrEmpty(value) Then Return
                Dim found = FindStringExact(value)
                If found >= 0 Then
                    If SelectedIndex <> found Then SelectedIndex = found
                ElseIf SelectedIndex >= 0 Then
                    SelectedIndex = -1
                    MyBase.Text = value
                End If
            End Set
        End Property

        ''' <summary>The selected part of the editable text; right after an item is chosen that is the
        ''' whole item text, as the editor selects it.</summary>
        Public Shadows Property SelectedText As String
            Get
                Dim i = SelectedIndex
                If i >= 0 AndAlso i < _items.Count AndAlso String.Equals(Text, _items(i).Text) Then Return Text
                If MyBase.DropDownStyle = ComboBoxStyle.DropDownList Then Return ""
                Return MyBase.SelectedText
            End Get
            Set(value As String)
                Dim t = If(Text, "")
                Dim start = Math.Max(0, Math.Min(SelectionStart, t.Length))
                Dim len = Math.Max(0, Math.Min(SelectionLength, t.Length - start))
                Text = t.Substring(0, start) & If(value, "") & t.Substring(start + len)
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent SelectedIndexChanged(Me, New PositionChangedEventArgs(SelectedIndex))
        End Sub

        Public Sub ShowDropDown()
            DroppedDown = True
        End Sub

        Public Sub CloseDropDown()
            DroppedDown = False
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

#Region "Item host"
        Private ReadOnly Property IsBound As Boolean Implements IListItemsHost.IsBound
            Get
                Return DataSource IsNot Nothing
            End Get
        End Property

        Private Function BoundItems() As List(Of RadListDataItem) Implements IListItemsHost.BoundItems
            Return _cache.Items(Me, MyBase.Items, Me, ValueMember)
        End Function

        Private Sub HostInsert(index As Integer, item As RadListDataItem) Implements IListItemsHost.HostInsert
            MyBase.Items.Insert(index, item)
        End Sub

        Private Sub HostRemoveAt(index As Integer) Implements IListItemsHost.HostRemoveAt
            MyBase.Items.RemoveAt(index)
        End Sub

        Private Sub HostClear() Implements IListItemsHost.HostClear
            MyBase.Items.Clear()
        End Sub

        Private Sub HostRefresh(item As RadListDataItem) Implements IListItemsHost.HostRefresh
            If IsBound Then Return
            Dim i = MyBase.Items.IndexOf(item)
            If i >= 0 Then RefreshItem(i)
        End Sub

        Private Sub HostSetSelected(item As RadListDataItem, selected As Boolean) Implements IListItemsHost.HostSetSelected
            Dim i = _items.IndexOf(item)
            If selected Then
                SelectedIndex = i
            ElseIf SelectedIndex = i Then
                SelectedIndex = -1
            End If
        End Sub

        Private Function HostIsSelected(item As RadListDataItem) As Boolean Implements IListItemsHost.HostIsSelected
            Return SelectedIndex >= 0 AndAlso SelectedIndex = _items.IndexOf(item)
        End Function
#End Region
    End Class

    ''' <summary>Telerik's list control: a WinForms ListBox with RadListDataItems.</summary>
    Public Class RadListControl
        Inherits ListBox
        Implements ISupportInitialize, IListItemsHost

        Private _seeThrough As Boolean

        ''' <summary>Telerik controls take a transparent background (their fill is drawn over it); the
        ''' WinForms control cannot show through, so it keeps its colour and reports the transparent one.</summary>
        Public Overrides Property BackColor As Color
            Get
                Return If(_seeThrough, Color.Transparent, MyBase.BackColor)
            End Get
            Set(value As Color)
                _seeThrough = (value.A < 255 AndAlso Not value.IsEmpty)
                If Not _seeThrough Then MyBase.BackColor = value
            End Set
        End Property

        Private ReadOnly _items As RadListDataItemCollection
        Private ReadOnly _root As RootRadElement
        Private ReadOnly _element As RadListElement
        Private ReadOnly _cache As New BoundItemCache()

        Public Shadows Event SelectedIndexChanged As PositionChangedEventHandler

        Public Sub New()
            _items = New RadListDataItemCollection(Me)
            ' This list element gets no Applied callback. Setting ListElement.ItemHeight on a
            ' RadListControl therefore only stores the number, and the ListBox keeps its own item
            ' height. In Telerik the same setting changes the height of the list's rows.
            _element = New RadListElement()
            _root = RadControlSupport.MakeRoot(Me, _element)
            IntegralHeight = False
        End Sub

        ''' <summary>
        ''' As on the drop-down list, the theme name is only stored and no theme is applied.
        ''' </summary>
        Public Property ThemeName As String = ""
        Public Property EnableAlternatingItemColor As Boolean

        Public ReadOnly Property RootElement As RootRadElement
            Get
                Return _root
            End Get
        End Property

        Public ReadOnly Property ListElement As RadListElement
            Get
                Return _element
            End Get
        End Property

        Public Function GetChildAt(index As Integer) As RadElement
            Return _root.GetChildAt(index)
        End Function

        Public Shadows ReadOnly Property Items As RadListDataItemCollection
            Get
                Return _items
            End Get
        End Property

        Public Property SortStyle As SortStyle
            Get
                Return If(Sorted, SortStyle.Ascending, SortStyle.None)
            End Get
            Set(value As SortStyle)
                If DataSource Is Nothing Then Sorted = (value <> SortStyle.None)
            End Set
        End Property

        Public Shadows Property SelectedItem As RadListDataItem
            Get
                Dim i = SelectedIndex
                If i < 0 OrElse i >= _items.Count Then Return Nothing
                Return _items(i)
            End Get
            Set(value As RadListDataItem)
                SelectedIndex = If(value Is Nothing, -1, _items.IndexOf(value))
            End Set
        End Property

        Public Shadows ReadOnly Property SelectedItems As IReadOnlyList(Of RadListDataItem)
            Get
                Dim result As New List(Of RadListDataItem)
                For Each i As Integer In SelectedIndices
                    If i < _items.Count Then result.Add(_items(i))
                Next
                Return result
            End Get
        End Property

        Public Shadows Property SelectedValue As Object
            Get
                If DataSource IsNot Nothing Then Return MyBase.SelectedValue
                Dim it = SelectedItem
                Return If(it Is Nothing, Nothing, it.Value)
            End Get
            Set(value As Object)
                If DataSource IsNot Nothing Then
                    MyBase.SelectedValue = value
                    Return
                End If
                For i = 0 To _items.Count - 1
                    If Object.Equals(_items(i).Value, value) Then
                        SelectedIndex = i
                        Return
                    End If
                Next
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent SelectedIndexChanged(Me, New PositionChangedEventArgs(SelectedIndex))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

#Region "Item host"
        Private ReadOnly Property IsBound As Boolean Implements IListItemsHost.IsBound
            Get
                Return DataSource IsNot Nothing
            End Get
        End Property

        Private Function BoundItems() As List(Of RadListDataItem) Implements IListItemsHost.BoundItems
            Return _cache.Items(Me, MyBase.Items, Me, ValueMember)
        End Function

        Private Sub HostInsert(index As Integer, item As RadListDataItem) Implements IListItemsHost.HostInsert
            MyBase.Items.Insert(index, item)
        End Sub

        Private Sub HostRemoveAt(index As Integer) Implements IListItemsHost.HostRemoveAt
            MyBase.Items.RemoveAt(index)
        End Sub

        Private Sub HostClear() Implements IListItemsHost.HostClear
            MyBase.Items.Clear()
        End Sub

        Private Sub HostRefresh(item As RadListDataItem) Implements IListItemsHost.HostRefresh
            If IsBound Then Return
            Dim i = MyBase.Items.IndexOf(item)
            If i >= 0 Then RefreshItem(i)
        End Sub

        Private Sub HostSetSelected(item As RadListDataItem, selected As Boolean) Implements IListItemsHost.HostSetSelected
            Dim i = _items.IndexOf(item)
            If i >= 0 Then SetSelected(i, selected)
        End Sub

        Private Function HostIsSelected(item As RadListDataItem) As Boolean Implements IListItemsHost.HostIsSelected
            Dim i = _items.IndexOf(item)
            Return i >= 0 AndAlso GetSelected(i)
        End Function
#End Region
    End Class

End Namespace
