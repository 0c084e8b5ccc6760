' Stand-in for Telerik UI for WinForms grid (not served by any registry): grid columns and their collection.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Telerik.WinControls.UI

    ''' <summary>
    ''' Grid column types whose many properties live in a per-column dictionary: reading a key that
    ''' was never set returns the getter's default, and a write raises PropertyChanged named after
    ''' the key unless that key already holds an equal value. GridViewColumnCollection sets a
    ''' column's OwnerTemplate when the column is inserted or replaced, and clears it on removal or
    ''' clear. It also subscribes to the column's PropertyChanged and forwards changes to the owner
    ''' template's OnColumnPropertyChanged. CollectionChanged is held back while the suspend counter
    ''' is above zero, so AddRange, Move and BeginUpdate/EndUpdate raise it once at the end. Name
    ''' lookups ignore case and match Name before FieldName.
    ''' </summary>
    Public Enum RadSortOrder
        None = 0
        Ascending = 1
        Descending = 2
    End Enum

    Public Enum GridViewAutoSizeColumnsMode
        None = 0
        Fill = 1
        ColumnProperties = 2
    End Enum

    Public Enum GridViewSelectionMode
        FullRowSelect = 0
        CellSelect = 1
    End Enum

    ''' <summary>A grid column: what it shows and how. Property changes are told to the grid.</summary>
    Public MustInherit Class GridViewColumn
        Implements INotifyPropertyChanged

        Private ReadOnly _values As New Dictionary(Of String, Object)

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        Protected Function GetProp(Of T)(name As String, defaultValue As T) As T
            Dim v As Object = Nothing
            If _values.TryGetValue(name, v) Then Return CType(v, T)
            Return defaultValue
        End Function

        Protected Sub SetProp(Of T)(name As String, value As T)
            Dim old As Object = Nothing
            If _values.TryGetValue(name, old) AndAlso Object.Equals(old, value) Then Return
            _values(name) = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(name))
        End Sub

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public Overridable Property Name As String
            Get
                Return GetProp("Name", "")
            End Get
            Set(value As String)
                SetProp("Name", If(value, ""))
            End Set
        End Property

        Public Property HeaderText As String
            Get
                Return GetProp(Of String)("HeaderText", Nothing)
            End Get
            Set(value As String)
                SetProp("HeaderText", value)
            End Set
        End Property

        Public Property IsVisible As Boolean
            Get
                Return GetProp("IsVisible", True)
            End Get
            Set(value As Boolean)
                SetProp("IsVisible", value)
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return GetProp("Width", 100)
            End Get
            Set(value As Integer)
                SetProp("Width", Math.Max(value, 1))
            End Set
        End Property

        Public Property MinWidth As Integer
            Get
                Return GetProp("MinWidth", 20)
            End Get
            Set(value As Integer)
                SetProp("MinWidth", value)
            End Set
        End Property

        Public Property MaxWidth As Integer
            Get
                Return GetProp("MaxWidth", 0)
            End Get
            Set(value As Integer)
                SetProp("MaxWidth", value)
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return GetProp("ReadOnly", False)
            End Get
            Set(value As Boolean)
                SetProp("ReadOnly", value)
            End Set
        End Property

        Public Property TextAlignment As ContentAlignment
            Get
                Return GetProp("TextAlignment", ContentAlignment.MiddleLeft)
            End Get
            Set(value As ContentAlignment)
                SetProp("TextAlignment", value)
            End Set
        End Property

        Public Property HeaderTextAlignment As ContentAlignment
            Get
                Return GetProp("HeaderTextAlignment", ContentAlignment.MiddleCenter)
            End Get
            Set(value As ContentAlignment)
                SetProp("HeaderTextAlignment", value)
            End Set
        End Property

        Public Property WrapText As Boolean
            Get
                Return GetProp("WrapText", False)
            End Get
            Set(value As Boolean)
                SetProp("WrapText", value)
            End Set
        End Property

        Public Property AllowResize As Boolean
            Get
                Return GetProp("AllowResize", True)
            End Get
            Set(value As Boolean)
                SetProp("AllowResize", value)
            End Set
        End Property

        Public Property AllowSort As Boolean
            Get
                Return GetProp("AllowSort", True)
            End Get
            Set(value As Boolean)
                SetProp("AllowSort", value)
            End Set
        End Property

        Public Property AllowFiltering As Boolean
            Get
                Return GetProp("AllowFiltering", True)
            End Get
            Set(value As Boolean)
                SetProp("AllowFiltering", value)
            End Set
        End Property

        Public Property AllowGroup As Boolean
            Get
                Return GetProp("AllowGroup", True)
            End Get
            Set(value As Boolean)
                SetProp("AllowGroup", value)
            End Set
        End Property

        Public Property IsAutoGenerated As Boolean

        Public Property Tag As Object

        ''' <summary>The sort of this column; setting it changes the template's SortDescriptors.</summary>
        Public Property SortOrder As RadSortOrder
            Get
                Return GetProp("SortOrder", RadSortOrder.None)
            End Get
            Set(value As RadSortOrder)
                SetProp("SortOrder", value)
            End Set
        End Property

        ''' <summary>The template whose Columns hold this column.</summary>
        Public Property OwnerTemplate As GridViewTemplate

        Public ReadOnly Property Index As Integer
            Get
                If OwnerTemplate Is Nothing Then Return -1
                Return OwnerTemplate.Columns.IndexOf(TryCast(Me, GridViewDataColumn))
            End Get
        End Property

        ''' <summary>The text the header shows: HeaderText, else Name.</summary>
        Friend ReadOnly Property DisplayHeader As String
            Get
                Return If(HeaderText, Name)
            End Get
        End Property

        Public Sub BestFit()
            If OwnerTemplate IsNot Nothing AndAlso OwnerTemplate.Owner IsNot Nothing Then OwnerTemplate.Owner.BestFitColumn(Me)
        End Sub

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    ''' <summary>A column bound to one field of the data source.</summary>
    Public Class GridViewDataColumn
        Inherits GridViewColumn

        Public Sub New()
        End Sub

        Public Sub New(fieldName As String)
            MyBase.New(fieldName)
            Me.FieldName = fieldName
        End Sub

        Public Sub New(uniqueName As String, fieldName As String)
            MyBase.New(uniqueName)
            Me.FieldName = fieldName
        End Sub

        Public Property FieldName As String
            Get
                Return GetProp("FieldName", "")
            End Get
            Set(value As String)
                SetProp("FieldName", If(value, ""))
            End Set
        End Property

        ''' <summary>A column's name defaults to its field name.</summary>
        Public Overrides Property Name As String
            Get
                Dim n = MyBase.Name
                If n = "" Then Return FieldName
                Return n
            End Get
            Set(value As String)
                MyBase.Name = value
            End Set
        End Property

        Public Property DataType As Type
            Get
                Return GetProp(Of Type)("DataType", Nothing)
            End Get
            Set(value As Type)
                SetProp("DataType", value)
            End Set
        End Property

        ''' <summary>A composite format such as "{0:N2}" or "{0:dd.MM.yyyy}".</summary>
        Public Property FormatString As String
            Get
                Return GetProp("FormatString", "")
            End Get
            Set(value As String)
                SetProp("FormatString", If(value, ""))
            End Set
        End Property

        Public Property FormatInfo As Globalization.CultureInfo
            Get
                Return GetProp(Of Globalization.CultureInfo)("FormatInfo", Nothing)
            End Get
            Set(value As Globalization.CultureInfo)
                SetProp("FormatInfo", value)
            End Set
        End Property

        ''' <summary>What a cell without a value shows.</summary>
        Public Property NullValue As Object
            Get
                Return GetProp(Of Object)("NullValue", Nothing)
            End Get
            Set(value As Object)
                SetProp("NullValue", value)
            End Set
        End Property

        Public Property EnableExpressionEditor As Boolean = True

        ''' <summary>The text a cell shows for a value.</summary>
        Public Overridable Function FormatValue(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then
                If NullValue Is Nothing Then Return ""
                Return Convert.ToString(NullValue)
            End If
            Dim culture = If(FormatInfo, Globalization.CultureInfo.CurrentCulture)
            Dim fmt = FormatString
            If fmt <> "" Then
                Try
                    If fmt.Contains("{") Then Return String.Format(culture, fmt, value)
                    If TypeOf value Is IFormattable Then Return CType(value, IFormattable).ToString(fmt, culture)
                Catch ex As FormatException
                End Try
            End If
            If TypeOf value Is IFormattable Then Return CType(value, IFormattable).ToString(Nothing, culture)
            Return value.ToString()
        End Function
    End Class

    Public Class GridViewTextBoxColumn
        Inherits GridViewDataColumn

        Public Sub New()
        End Sub

        Public Sub New(fieldName As String)
            MyBase.New(fieldName)
        End Sub

        Public Sub New(uniqueName As String, fieldName As String)
            MyBase.New(uniqueName, fieldName)
        End Sub

        Public Property MaxLength As Integer
        Public Property Multiline As Boolean
    End Class

    Public Class GridViewDecimalColumn
        Inherits GridViewDataColumn

        Public Sub New()
            DataType = GetType(Decimal)
            TextAlignment = ContentAlignment.MiddleRight
        End Sub

        Public Sub New(fieldName As String)
            MyBase.New(fieldName)
            DataType = GetType(Decimal)
            TextAlignment = ContentAlignment.MiddleRight
        End Sub

        Public Sub New(uniqueName As String, fieldName As String)
            MyBase.New(uniqueName, fieldName)
            DataType = GetType(Decimal)
            TextAlignment = ContentAlignment.MiddleRight
        End Sub

        Public Property DecimalPlaces As Integer = 2
        Public Property Minimum As Decimal = Decimal.MinValue
        Public Property Maximum As Decimal = Decimal.MaxValue
        Public Property [Step] As Decimal = 1D
        Public Property ShowUpDownButtons As Boolean = True
    End Class

    Public Class GridViewDateTimeColumn
        Inherits GridViewDataColumn

        Public Sub New()
            DataType = GetType(Date)
        End Sub

        Public Sub New(fieldName As String)
            MyBase.New(fieldName)
            DataType = GetType(Date)
        End Sub

        Public Sub New(uniqueName As String, fieldName As String)
            MyBase.New(uniqueName, fieldName)
            DataType = GetType(Date)
        End Sub

        Public Property Format As DateTimePickerFormat = DateTimePickerFormat.Short
        Public Property CustomFormat As String = ""
    End Class

    Public Class GridViewCheckBoxColumn
        Inherits GridViewDataColumn

        Public Sub New()
            DataType = GetType(Boolean)
            TextAlignment = ContentAlignment.MiddleCenter
        End Sub

        Public Sub New(fieldName As String)
            MyBase.New(fieldName)
            DataType = GetType(Boolean)
            TextAlignment = ContentAlignment.MiddleCenter
        End Sub

        Public Sub New(uniqueName As String, fieldName As String)
            MyBase.New(uniqueName, fieldName)
            DataType = GetType(Boolean)
            TextAlignment = ContentAlignment.MiddleCenter
        End Sub
    End Class

    ''' <summary>A column of buttons; a click raises the grid's CommandCellClick with the cell's value.</summary>
    Public Class GridViewCommandColumn
        Inherits GridViewDataColumn

        Public Sub New()
            TextAlignment = ContentAlignment.MiddleCenter
        End Sub

        Public Sub New(uniqueName As String)
            MyBase.New(uniqueName, "")
            TextAlignment = ContentAlignment.MiddleCenter
        End Sub

        Public Sub New(uniqueName As String, fieldName As String)
            MyBase.New(uniqueName, fieldName)
            TextAlignment = ContentAlignment.MiddleCenter
        End Sub

        Public Property DefaultText As String
            Get
                Return GetProp("DefaultText", "")
            End Get
            Set(value As String)
                SetProp("DefaultText", If(value, ""))
            End Set
        End Property

        Public Property UseDefaultText As Boolean
            Get
                Return GetProp("UseDefaultText", False)
            End Get
            Set(value As Boolean)
                SetProp("UseDefaultText", value)
            End Set
        End Property

        Public Property Image As Image
            Get
                Return GetProp(Of Image)("Image", Nothing)
            End Get
            Set(value As Image)
                SetProp("Image", value)
            End Set
        End Property

        Public Property ImageAlignment As ContentAlignment = ContentAlignment.MiddleCenter
        Public Property ImageLayout As ImageLayout = ImageLayout.None
    End Class

    Public Class GridViewImageColumn
        Inherits GridViewDataColumn

        Public Sub New()
        End Sub

        Public Sub New(fieldName As String)
            MyBase.New(fieldName)
        End Sub

        Public Sub New(uniqueName As String, fieldName As String)
            MyBase.New(uniqueName, fieldName)
        End Sub

        Public Property ImageLayout As ImageLayout = ImageLayout.Zoom
        Public Property ImageAlignment As ContentAlignment = ContentAlignment.MiddleCenter
    End Class

    Public Class GridViewComboBoxColumn
        Inherits GridViewDataColumn

        Public Sub New()
        End Sub

        Public Sub New(fieldName As String)
            MyBase.New(fieldName)
        End Sub

        Public Sub New(uniqueName As String, fieldName As String)
            MyBase.New(uniqueName, fieldName)
        End Sub

        Public Property DataSource As Object
        Public Property DisplayMember As String = ""
        Public Property ValueMember As String = ""
    End Class

    ''' <summary>The columns of a template, found by index or by name.</summary>
    Public Class GridViewColumnCollection
        Inherits ObjectModel.Collection(Of GridViewDataColumn)

        Private ReadOnly _owner As GridViewTemplate
        Private _suspend As Integer

        ''' <summary>Raised after columns are added, removed, moved or cleared.</summary>
        Public Event CollectionChanged As EventHandler

        Public Sub New(owner As GridViewTemplate)
            _owner = owner
        End Sub

        Public ReadOnly Property Owner As GridViewTemplate
            Get
                Return _owner
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(name As String) As GridViewDataColumn
            Get
                For Each c In Me
                    If String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                For Each c In Me
                    If String.Equals(c.FieldName, name, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Return Nothing
            End Get
        End Property

        Public Overloads Function Contains(name As String) As Boolean
            Return Item(name) IsNot Nothing
        End Function

        Public Overloads Function IndexOf(name As String) As Integer
            Dim c = Item(name)
            If c Is Nothing Then Return -1
            Return IndexOf(c)
        End Function

        Public Overloads Function Add(name As String) As GridViewDataColumn
            Dim c As New GridViewTextBoxColumn(name, name)
            Add(c)
            Return c
        End Function

        Public Overloads Function Add(name As String, headerText As String) As GridViewDataColumn
            Dim c As New GridViewTextBoxColumn(name, name) With {.HeaderText = headerText}
            Add(c)
            Return c
        End Function

        Public Overloads Function Add(name As String, headerText As String, fieldName As String) As GridViewDataColumn
            Dim c As New GridViewTextBoxColumn(name, fieldName) With {.HeaderText = headerText}
            Add(c)
            Return c
        End Function

        Public Sub AddRange(ParamArray columns As GridViewDataColumn())
            If columns Is Nothing Then Return
            _suspend += 1
            Try
                For Each c In columns
                    Add(c)
                Next
            Finally
                _suspend -= 1
            End Try
            OnChanged()
        End Sub

        Public Overloads Sub Remove(name As String)
            Dim c = Item(name)
            If c IsNot Nothing Then Remove(c)
        End Sub

        Public Sub Move(oldIndex As Integer, newIndex As Integer)
            If oldIndex = newIndex Then Return
            Dim c = Me(oldIndex)
            _suspend += 1
            Try
                MyBase.RemoveItem(oldIndex)
                MyBase.InsertItem(newIndex, c)
            Finally
                _suspend -= 1
            End Try
            OnChanged()
        End Sub

        Public Sub BeginUpdate()
            _suspend += 1
        End Sub

        Public Sub EndUpdate()
            _suspend -= 1
            OnChanged()
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GridViewDataColumn)
            If item Is Nothing Then Throw New ArgumentNullException(NameOf(item))
            item.OwnerTemplate = _owner
            MyBase.InsertItem(index, item)
            AddHandler item.PropertyChanged, AddressOf ColumnPropertyChanged
            OnChanged()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim c = Me(index)
            RemoveHandler c.PropertyChanged, AddressOf ColumnPropertyChanged
            c.OwnerTemplate = Nothing
            MyBase.RemoveItem(index)
            OnChanged()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As GridViewDataColumn)
            RemoveHandler Me(index).PropertyChanged, AddressOf ColumnPropertyChanged
            item.OwnerTemplate = _owner
            MyBase.SetItem(index, item)
            AddHandler item.PropertyChanged, AddressOf ColumnPropertyChanged
            OnChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each c In Me
                RemoveHandler c.PropertyChanged, AddressOf ColumnPropertyChanged
                c.OwnerTemplate = Nothing
            Next
            MyBase.ClearItems()
            OnChanged()
        End Sub

        Private Sub ColumnPropertyChanged(sender As Object, e As PropertyChangedEventArgs)
            If _owner IsNot Nothing Then _owner.OnColumnPropertyChanged(CType(sender, GridViewDataColumn), e.PropertyName)
        End Sub

        Private Sub OnChanged()
            If _suspend = 0 Then RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
