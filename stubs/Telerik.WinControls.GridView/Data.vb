' Stand-in for Telerik UI for WinForms grid (not served by any registry): the data descriptors and collection-change notifications.
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Namespace Telerik.WinControls.Data

    ''' <summary>
    ''' Sort, group and filter descriptors raise PropertyChanged on every setter call and are held
    ''' in NotifyingDescriptorCollection. That collection hooks any item implementing
    ''' INotifyPropertyChanged, reports item changes as ItemChanged, and reports list edits as Add,
    ''' Remove, Replace or Reset. AddRange suppresses per-item events through a counter and then
    ''' raises one Add carrying all the items. The Expression properties build DataView-style text:
    ''' names in brackets, LIKE patterns with quotes doubled and wildcard characters bracketed, and
    ''' literals formatted with the invariant culture. FilterDescriptorCollection joins the
    ''' non-empty filter expressions with AND or OR according to LogicalOperator.
    ''' </summary>
    Public Enum NotifyCollectionChangedAction
        Add = 0
        Remove = 1
        Replace = 2
        Move = 3
        Reset = 4
        Batch = 5
        ItemChanging = 6
        ItemChanged = 7
    End Enum

    ''' <summary>What changed in a collection: the action, the items and, for item changes, the property.</summary>
    Public Class NotifyCollectionChangedEventArgs
        Inherits EventArgs

        Public Sub New(action As NotifyCollectionChangedAction)
            Me.New(action, Nothing, Nothing, -1, -1, "")
        End Sub

        Public Sub New(action As NotifyCollectionChangedAction, newItems As IList, oldItems As IList, newStartingIndex As Integer, oldStartingIndex As Integer, propertyName As String)
            Me.Action = action
            Me.NewItems = If(newItems, New ArrayList())
            Me.OldItems = If(oldItems, New ArrayList())
            Me.NewStartingIndex = newStartingIndex
            Me.OldStartingIndex = oldStartingIndex
            Me.PropertyName = If(propertyName, "")
        End Sub

        Public ReadOnly Property Action As NotifyCollectionChangedAction
        Public ReadOnly Property NewItems As IList
        Public ReadOnly Property OldItems As IList
        Public ReadOnly Property NewStartingIndex As Integer
        Public ReadOnly Property OldStartingIndex As Integer
        Public ReadOnly Property PropertyName As String
    End Class

    ''' <summary>A pending collection change that a handler may cancel.</summary>
    Public Class NotifyCollectionChangingEventArgs
        Inherits CancelEventArgs

        Public Sub New(action As NotifyCollectionChangedAction, newItems As IList, oldItems As IList, newStartingIndex As Integer, oldStartingIndex As Integer, propertyName As String)
            Me.Action = action
            Me.NewItems = If(newItems, New ArrayList())
            Me.OldItems = If(oldItems, New ArrayList())
            Me.NewStartingIndex = newStartingIndex
            Me.OldStartingIndex = oldStartingIndex
            Me.PropertyName = If(propertyName, "")
        End Sub

        Public ReadOnly Property Action As NotifyCollectionChangedAction
        Public ReadOnly Property NewItems As IList
        Public ReadOnly Property OldItems As IList
        Public ReadOnly Property NewStartingIndex As Integer
        Public ReadOnly Property OldStartingIndex As Integer
        Public ReadOnly Property PropertyName As String
    End Class

    ''' <summary>A collection that tells its owner when it changes.</summary>
    Public Class NotifyingDescriptorCollection(Of T)
        Inherits Collection(Of T)

        Public Event CollectionChanged As EventHandler(Of NotifyCollectionChangedEventArgs)
        Private _suspend As Integer

        Public Sub AddRange(ParamArray items As T())
            If items Is Nothing Then Return
            _suspend += 1
            Try
                For Each it In items
                    Add(it)
                Next
            Finally
                _suspend -= 1
            End Try
            Changed(NotifyCollectionChangedAction.Add, items)
        End Sub

        Public Sub AddRange(items As IEnumerable(Of T))
            AddRange(items.ToArray())
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            Attach(item)
            Changed(NotifyCollectionChangedAction.Add, New Object() {item})
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim old = Me(index)
            MyBase.RemoveItem(index)
            Detach(old)
            Changed(NotifyCollectionChangedAction.Remove, New Object() {old})
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As T)
            Detach(Me(index))
            MyBase.SetItem(index, item)
            Attach(item)
            Changed(NotifyCollectionChangedAction.Replace, New Object() {item})
        End Sub

        Protected Overrides Sub ClearItems()
            For Each it In Me
                Detach(it)
            Next
            MyBase.ClearItems()
            Changed(NotifyCollectionChangedAction.Reset, Nothing)
        End Sub

        Private Sub Attach(item As T)
            Dim npc = TryCast(item, INotifyPropertyChanged)
            If npc IsNot Nothing Then AddHandler npc.PropertyChanged, AddressOf ItemPropertyChanged
        End Sub

        Private Sub Detach(item As T)
            Dim npc = TryCast(item, INotifyPropertyChanged)
            If npc IsNot Nothing Then RemoveHandler npc.PropertyChanged, AddressOf ItemPropertyChanged
        End Sub

        Private Sub ItemPropertyChanged(sender As Object, e As PropertyChangedEventArgs)
            If _suspend = 0 Then RaiseEvent CollectionChanged(Me, New NotifyCollectionChangedEventArgs(NotifyCollectionChangedAction.ItemChanged, New Object() {sender}, Nothing, -1, -1, e.PropertyName))
        End Sub

        Private Sub Changed(action As NotifyCollectionChangedAction, items As IList)
            If _suspend = 0 Then RaiseEvent CollectionChanged(Me, New NotifyCollectionChangedEventArgs(action, items, Nothing, -1, -1, ""))
        End Sub
    End Class

    ''' <summary>Sorts a view by one property.</summary>
    Public Class SortDescriptor
        Implements INotifyPropertyChanged

        Private _propertyName As String = ""
        Private _direction As ListSortDirection = ListSortDirection.Ascending

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        Public Sub New()
        End Sub

        Public Sub New(propertyName As String, direction As ListSortDirection)
            _propertyName = propertyName
            _direction = direction
        End Sub

        Public Property PropertyName As String
            Get
                Return _propertyName
            End Get
            Set(value As String)
                _propertyName = If(value, "")
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("PropertyName"))
            End Set
        End Property

        Public Property Direction As ListSortDirection
            Get
                Return _direction
            End Get
            Set(value As ListSortDirection)
                _direction = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Direction"))
            End Set
        End Property
    End Class

    Public Class SortDescriptorCollection
        Inherits NotifyingDescriptorCollection(Of SortDescriptor)

        Public Overloads Sub Add(propertyName As String, direction As ListSortDirection)
            Add(New SortDescriptor(propertyName, direction))
        End Sub

        Public Function Contains(propertyName As String) As Boolean
            Return Me.Any(Function(d) String.Equals(d.PropertyName, propertyName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overloads Function Remove(propertyName As String) As Boolean
            Dim d = Me.FirstOrDefault(Function(x) String.Equals(x.PropertyName, propertyName, StringComparison.OrdinalIgnoreCase))
            If d Is Nothing Then Return False
            Return Remove(d)
        End Function

        ''' <summary>The sort as DataView sort text, e.g. "[Name] ASC, [id] DESC".</summary>
        Public ReadOnly Property Expression As String
            Get
                Return String.Join(", ", Me.Select(Function(d) "[" & d.PropertyName & "] " & If(d.Direction = ListSortDirection.Ascending, "ASC", "DESC")))
            End Get
        End Property
    End Class

    ''' <summary>Groups a view by one or more properties.</summary>
    Public Class GroupDescriptor
        Implements INotifyPropertyChanged

        Private ReadOnly _groupNames As New SortDescriptorCollection()

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        Public Sub New()
            AddHandler _groupNames.CollectionChanged, Sub(s, e) RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("GroupNames"))
        End Sub

        Public Sub New(propertyName As String)
            Me.New()
            _groupNames.Add(New SortDescriptor(propertyName, ListSortDirection.Ascending))
        End Sub

        Public ReadOnly Property GroupNames As SortDescriptorCollection
            Get
                Return _groupNames
            End Get
        End Property
    End Class

    Public Class GroupDescriptorCollection
        Inherits NotifyingDescriptorCollection(Of GroupDescriptor)

        Public Overloads Sub Add(propertyName As String, direction As ListSortDirection)
            Dim g As New GroupDescriptor()
            g.GroupNames.Add(propertyName, direction)
            Add(g)
        End Sub
    End Class

    Public Enum FilterOperator
        None = 0
        IsLike = 1
        IsNotLike = 2
        IsLessThan = 3
        IsLessThanOrEqualTo = 4
        IsEqualTo = 5
        IsNotEqualTo = 6
        IsGreaterThanOrEqualTo = 7
        IsGreaterThan = 8
        StartsWith = 9
        EndsWith = 10
        Contains = 11
        NotContains = 12
        IsNull = 13
        IsNotNull = 14
        IsContainedIn = 15
        IsNotContainedIn = 16
    End Enum

    ''' <summary>Keeps the rows whose property value passes one comparison.</summary>
    Public Class FilterDescriptor
        Implements INotifyPropertyChanged

        Private _propertyName As String = ""
        Private _operator As FilterOperator = FilterOperator.Contains
        Private _value As Object

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        Public Sub New()
        End Sub

        Public Sub New(propertyName As String, filterOperator As FilterOperator, value As Object)
            _propertyName = propertyName
            _operator = filterOperator
            _value = value
        End Sub

        Public Property PropertyName As String
            Get
                Return _propertyName
            End Get
            Set(value As String)
                _propertyName = If(value, "")
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("PropertyName"))
            End Set
        End Property

        Public Property [Operator] As FilterOperator
            Get
                Return _operator
            End Get
            Set(value As FilterOperator)
                _operator = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Operator"))
            End Set
        End Property

        Public Property Value As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Value"))
            End Set
        End Property

        Public Property IsFilterEditor As Boolean

        ''' <summary>The filter as DataView filter text, e.g. "([Name] LIKE '%abc%')".</summary>
        Public Overridable ReadOnly Property Expression As String
            Get
                Dim field = "[" & _propertyName.Replace("]", "\]") & "]"
                Select Case _operator
                    Case FilterOperator.IsNull : Return "(" & field & " IS NULL)"
                    Case FilterOperator.IsNotNull : Return "(" & field & " IS NOT NULL)"
                    Case FilterOperator.None : Return ""
                End Select
                If _value Is Nothing OrElse TypeOf _value Is DBNull Then Return ""
                Select Case _operator
                    Case FilterOperator.Contains : Return "(" & field & " LIKE '%" & LikeText(_value) & "%')"
                    Case FilterOperator.NotContains : Return "(" & field & " NOT LIKE '%" & LikeText(_value) & "%')"
                    Case FilterOperator.StartsWith : Return "(" & field & " LIKE '" & LikeText(_value) & "%')"
                    Case FilterOperator.EndsWith : Return "(" & field & " LIKE '%" & LikeText(_value) & "')"
                    Case FilterOperator.IsLike : Return "(" & field & " LIKE '" & LikeText(_value) & "')"
                    Case FilterOperator.IsNotLike : Return "(" & field & " NOT LIKE '" & LikeText(_value) & "')"
                    Case FilterOperator.IsEqualTo : Return "(" & field & " = " & Literal(_value) & ")"
                    Case FilterOperator.IsNotEqualTo : Return "(" & field & " <> " & Literal(_value) & ")"
                    Case FilterOperator.IsLessThan : Return "(" & field & " < " & Literal(_value) & ")"
                    Case FilterOperator.IsLessThanOrEqualTo : Return "(" & field & " <= " & Literal(_value) & ")"
                    Case FilterOperator.IsGreaterThan : Return "(" & field & " > " & Literal(_value) & ")"
                    Case FilterOperator.IsGreaterThanOrEqualTo : Return "(" & field & " >= " & Literal(_value) & ")"
                End Select
                Return ""
            End Get
        End Property

        Private Shared Function LikeText(v As Object) As String
            Dim s = Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
            Dim sb As New Text.StringBuilder()
            For Each c In s
                Select Case c
                    Case "'"c : sb.Append("''")
                    Case "*"c, "%"c, "["c, "]"c : sb.Append("["c).Append(c).Append("]"c)
                    Case Else : sb.Append(c)
                End Select
            Next
            Return sb.ToString()
        End Function

        Private Shared Function Literal(v As Object) As String
            Select Case True
                Case TypeOf v Is String : Return "'" & CStr(v).Replace("'", "''") & "'"
                Case TypeOf v Is Date : Return "#" & CDate(v).ToString("MM/dd/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "#"
                Case TypeOf v Is Boolean : Return If(CBool(v), "True", "False")
                Case TypeOf v Is IFormattable : Return CType(v, IFormattable).ToString(Nothing, Globalization.CultureInfo.InvariantCulture)
                Case Else : Return "'" & v.ToString().Replace("'", "''") & "'"
            End Select
        End Function
    End Class

    Public Class FilterDescriptorCollection
        Inherits NotifyingDescriptorCollection(Of FilterDescriptor)

        Public Property LogicalOperator As FilterLogicalOperator = FilterLogicalOperator.And

        ''' <summary>All filters joined as DataView filter text; empty when there is no filter.</summary>
        Public ReadOnly Property Expression As String
            Get
                Dim parts = Me.Select(Function(d) d.Expression).Where(Function(s) s <> "").ToArray()
                Return String.Join(If(LogicalOperator = FilterLogicalOperator.And, " AND ", " OR "), parts)
            End Get
        End Property

        Public Overloads Function Remove(propertyName As String) As Boolean
            Dim found = Me.Where(Function(x) String.Equals(x.PropertyName, propertyName, StringComparison.OrdinalIgnoreCase)).ToList()
            For Each d In found
                Remove(d)
            Next
            Return found.Count > 0
        End Function
    End Class

    Public Enum FilterLogicalOperator
        [And] = 0
        [Or] = 1
    End Enum

End Namespace
