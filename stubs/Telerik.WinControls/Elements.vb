' Stand-in for Telerik UI for WinForms (not served by any registry): the element tree.
' Telerik draws every control from a tree of elements; here the tree only keeps what the program
' sets on it (looks), and items that stand for a WinForms part hand Visibility on to it.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Telerik.WinControls

    ''' <summary>
    ''' Imitates the Telerik element tree. RadElement keeps every look in a dictionary keyed by
    ''' property name and raises PropertyChanged only when a stored value actually changes.
    ''' RadElementCollection gives each child it takes in its parent. RootRadElement and RadItem
    ''' pass those changes on to a real WinForms Control or ToolStripItem, and nothing is measured
    ''' or painted.
    ''' </summary>
    Public Enum ElementVisibility
        Visible = 0
        Hidden = 1
        Collapsed = 2
    End Enum

    Public Enum GradientStyles
        Solid = 0
        Linear = 1
        Radial = 2
        Glass = 3
        OfficeGlass = 4
        OfficeGlassRect = 5
        Vista = 6
        Gel = 7
    End Enum

    Public Enum DisplayStyle
        None = 0
        Image = 1
        Text = 2
        ImageAndText = 3
    End Enum

    ''' <summary>One node of the element tree: looks kept as plain properties, children in a list.</summary>
    Public Class RadElement
        Private ReadOnly _children As RadElementCollection
        Private ReadOnly _values As New Dictionary(Of String, Object)

        Public Sub New()
            _children = New RadElementCollection(Me)
        End Sub

        ''' <summary>The control this element stands for; its Text is the control's Text.</summary>
        Protected Friend Property OwnerControl As Control

        ''' <summary>Raised with the property name whenever a property of this element is set.</summary>
        Public Event PropertyChanged As PropertyChangedEventHandler

        ''' <summary>Raised when Visibility changes, so a WinForms counterpart can follow.</summary>
        Public Event VisibilityChanged As EventHandler

        Protected Function GetProp(Of T)(name As String, Optional defaultValue As T = Nothing) As T
            Dim v As Object = Nothing
            If _values.TryGetValue(name, v) Then Return CType(v, T)
            Return defaultValue
        End Function

        Protected Sub SetProp(Of T)(name As String, value As T)
            Dim old As Object = Nothing
            Dim had = _values.TryGetValue(name, old)
            _values(name) = value
            If Not had OrElse Not Object.Equals(old, value) Then OnPropertyChanged(name)
        End Sub

        Protected Overridable Sub OnPropertyChanged(name As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(name))
        End Sub

        Public Property Name As String
            Get
                Return GetProp("Name", "")
            End Get
            Set(value As String)
                SetProp("Name", value)
            End Set
        End Property

        Public Overridable Property Text As String
            Get
                If OwnerControl IsNot Nothing Then Return OwnerControl.Text
                Return GetProp("Text", "")
            End Get
            Set(value As String)
                If OwnerControl IsNot Nothing Then OwnerControl.Text = value
                SetProp("Text", If(value, ""))
            End Set
        End Property

        Public Property Tag As Object
            Get
                Return GetProp(Of Object)("Tag")
            End Get
            Set(value As Object)
                SetProp("Tag", value)
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return GetProp("BackColor", Color.Empty)
            End Get
            Set(value As Color)
                SetProp("BackColor", value)
            End Set
        End Property

        Public Property BackColor2 As Color
            Get
                Return GetProp("BackColor2", Color.Empty)
            End Get
            Set(value As Color)
                SetProp("BackColor2", value)
            End Set
        End Property

        Public Property BackColor3 As Color
            Get
                Return GetProp("BackColor3", Color.Empty)
            End Get
            Set(value As Color)
                SetProp("BackColor3", value)
            End Set
        End Property

        Public Property BackColor4 As Color
            Get
                Return GetProp("BackColor4", Color.Empty)
            End Get
            Set(value As Color)
                SetProp("BackColor4", value)
            End Set
        End Property

        ''' <summary>
        ''' Unset, ForeColor reads Color.Empty and Font reads Nothing, and neither value passes down
        ''' from the parent, unlike Telerik, where Font and ForeColor are inherited through the
        ''' element tree.
        ''' </summary>
        Public Property ForeColor As Color
            Get
                Return GetProp("ForeColor", Color.Empty)
            End Get
            Set(value As Color)
                SetProp("ForeColor", value)
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return GetProp("BorderColor", Color.Empty)
            End Get
            Set(value As Color)
                SetProp("BorderColor", value)
            End Set
        End Property

        Public Property Font As Font
            Get
                Return GetProp(Of Font)("Font")
            End Get
            Set(value As Font)
                SetProp("Font", value)
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return GetProp("Enabled", True)
            End Get
            Set(value As Boolean)
                SetProp("Enabled", value)
            End Set
        End Property

        Public Property AutoSize As Boolean
            Get
                Return GetProp("AutoSize", True)
            End Get
            Set(value As Boolean)
                SetProp("AutoSize", value)
            End Set
        End Property

        Public Property Padding As Padding
            Get
                Return GetProp("Padding", Padding.Empty)
            End Get
            Set(value As Padding)
                SetProp("Padding", value)
            End Set
        End Property

        Public Property Margin As Padding
            Get
                Return GetProp("Margin", Padding.Empty)
            End Get
            Set(value As Padding)
                SetProp("Margin", value)
            End Set
        End Property

        Public Property MinSize As Size
            Get
                Return GetProp("MinSize", Size.Empty)
            End Get
            Set(value As Size)
                SetProp("MinSize", value)
            End Set
        End Property

        Public Property MaxSize As Size
            Get
                Return GetProp("MaxSize", Size.Empty)
            End Get
            Set(value As Size)
                SetProp("MaxSize", value)
            End Set
        End Property

        Public Property Size As Size
            Get
                Return GetProp("Size", Size.Empty)
            End Get
            Set(value As Size)
                SetProp("Size", value)
            End Set
        End Property

        Public Property ToolTipText As String
            Get
                Return GetProp("ToolTipText", "")
            End Get
            Set(value As String)
                SetProp("ToolTipText", If(value, ""))
            End Set
        End Property

        Public Property Image As Image
            Get
                Return GetProp(Of Image)("Image")
            End Get
            Set(value As Image)
                SetProp("Image", value)
            End Set
        End Property

        Public Property DisplayStyle As DisplayStyle
            Get
                Return GetProp("DisplayStyle", DisplayStyle.ImageAndText)
            End Get
            Set(value As DisplayStyle)
                SetProp("DisplayStyle", value)
            End Set
        End Property

        Public Property ImageAlignment As ContentAlignment
            Get
                Return GetProp("ImageAlignment", ContentAlignment.MiddleLeft)
            End Get
            Set(value As ContentAlignment)
                SetProp("ImageAlignment", value)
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

        Public Property TextImageRelation As TextImageRelation
            Get
                Return GetProp("TextImageRelation", TextImageRelation.Overlay)
            End Get
            Set(value As TextImageRelation)
                SetProp("TextImageRelation", value)
            End Set
        End Property

        Public Property TextWrap As Boolean
            Get
                Return GetProp("TextWrap", False)
            End Get
            Set(value As Boolean)
                SetProp("TextWrap", value)
            End Set
        End Property

        Public Property GradientStyle As GradientStyles
            Get
                Return GetProp("GradientStyle", GradientStyles.Linear)
            End Get
            Set(value As GradientStyles)
                SetProp("GradientStyle", value)
            End Set
        End Property

        Public Property GradientAngle As Single
            Get
                Return GetProp("GradientAngle", 90.0F)
            End Get
            Set(value As Single)
                SetProp("GradientAngle", value)
            End Set
        End Property

        Public Property NumberOfColors As Integer
            Get
                Return GetProp("NumberOfColors", 2)
            End Get
            Set(value As Integer)
                SetProp("NumberOfColors", value)
            End Set
        End Property

        Public Property Shape As ElementShape
            Get
                Return GetProp(Of ElementShape)("Shape")
            End Get
            Set(value As ElementShape)
                SetProp("Shape", value)
            End Set
        End Property

        Public Property StretchHorizontally As Boolean
            Get
                Return GetProp("StretchHorizontally", True)
            End Get
            Set(value As Boolean)
                SetProp("StretchHorizontally", value)
            End Set
        End Property

        Public Property StretchVertically As Boolean
            Get
                Return GetProp("StretchVertically", True)
            End Get
            Set(value As Boolean)
                SetProp("StretchVertically", value)
            End Set
        End Property

        Public Property ShouldPaint As Boolean
            Get
                Return GetProp("ShouldPaint", True)
            End Get
            Set(value As Boolean)
                SetProp("ShouldPaint", value)
            End Set
        End Property

        Public Property SmoothingMode As Drawing2D.SmoothingMode
            Get
                Return GetProp("SmoothingMode", Drawing2D.SmoothingMode.Default)
            End Get
            Set(value As Drawing2D.SmoothingMode)
                SetProp("SmoothingMode", value)
            End Set
        End Property

        Public Property Opacity As Double
            Get
                Return GetProp("Opacity", 1.0)
            End Get
            Set(value As Double)
                SetProp("Opacity", value)
            End Set
        End Property

        Public Property Parent As RadElement

        Public Property Visibility As ElementVisibility
            Get
                Return GetProp("Visibility", ElementVisibility.Visible)
            End Get
            Set(value As ElementVisibility)
                If Visibility <> value Then
                    SetProp("Visibility", value)
                    OnVisibilityChanged()
                End If
            End Set
        End Property

        ''' <summary>True unless this element or one of its parents is hidden or collapsed.</summary>
        Public ReadOnly Property IsVisible As Boolean
            Get
                If Visibility <> ElementVisibility.Visible Then Return False
                Return Parent Is Nothing OrElse Parent.IsVisible
            End Get
        End Property

        ''' <summary>The main element of a control (first child of its root) shows and hides the control.</summary>
        Protected Overridable Sub OnVisibilityChanged()
            If OwnerControl IsNot Nothing AndAlso TypeOf Parent Is RootRadElement Then OwnerControl.Visible = (Visibility = ElementVisibility.Visible)
            RaiseEvent VisibilityChanged(Me, EventArgs.Empty)
        End Sub

        Public ReadOnly Property Children As RadElementCollection
            Get
                Return _children
            End Get
        End Property

        ''' <summary>Adds a child element in the next place and returns it.</summary>
        Protected Friend Function AddChild(Of T As RadElement)(child As T) As T
            _children.Add(child)
            Return child
        End Function

        ''' <summary>The child at index; places not yet filled get a plain visual element.</summary>
        Public Function GetChildAt(index As Integer) As RadElement
            ' An index past the end fills the gap with new VisualElement children, unlike Telerik,
            ' which reads Children at that index and so fails when it is out of range.
            While _children.Count <= index
                _children.Add(New VisualElement())
            End While
            Return _children(index)
        End Function

        Public Sub SetValue(key As Object, value As Object)
            ' Keyed values are kept apart from the named properties and raise no PropertyChanged,
            ' unlike Telerik, where SetValue with a RadProperty sets the same value that property
            ' reads and notifies of the change.
            _values("key:" & key.ToString()) = value
        End Sub

        Public Function GetValue(key As Object) As Object
            Dim v As Object = Nothing
            _values.TryGetValue("key:" & key.ToString(), v)
            Return v
        End Function

        Public Overrides Function ToString() As String
            Return If(String.IsNullOrEmpty(Text), MyBase.ToString(), Text)
        End Function
    End Class

    ''' <summary>The children of an element; each child learns its parent.</summary>
    Public Class RadElementCollection
        Inherits System.Collections.ObjectModel.Collection(Of RadElement)

        Private ReadOnly _owner As RadElement

        Public Sub New(owner As RadElement)
            _owner = owner
        End Sub

        ''' <summary>
        ''' Only inserting and replacing set Parent, so a child that is removed or replaced keeps
        ''' its old Parent here, unlike Telerik, which clears the parent of a removed child.
        ''' </summary>
        Protected Overrides Sub InsertItem(index As Integer, item As RadElement)
            If item IsNot Nothing Then item.Parent = _owner
            MyBase.InsertItem(index, item)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As RadElement)
            If item IsNot Nothing Then item.Parent = _owner
            MyBase.SetItem(index, item)
        End Sub
    End Class

    ''' <summary>An element that is painted: font and colours (kept on RadElement here).</summary>
    Public Class VisualElement
        Inherits RadElement
    End Class

    ''' <summary>The root of a control's element tree; its shape can clip the control.</summary>
    Public Class RootRadElement
        Inherits VisualElement

        Private ReadOnly _owner As Control

        Public Sub New()
        End Sub

        Public Sub New(owner As Control)
            _owner = owner
            If owner IsNot Nothing Then AddHandler owner.SizeChanged, Sub(s, e) ApplyShape()
        End Sub

        Public Property FocusBorderColor As Color
            Get
                Return GetProp("FocusBorderColor", Color.Empty)
            End Get
            Set(value As Color)
                SetProp("FocusBorderColor", value)
            End Set
        End Property

        Public Property BorderHighlightThickness As Integer
            Get
                Return GetProp("BorderHighlightThickness", 0)
            End Get
            Set(value As Integer)
                SetProp("BorderHighlightThickness", value)
            End Set
        End Property

        Public Property BorderHighlightColor As Color
            Get
                Return GetProp("BorderHighlightColor", Color.Empty)
            End Get
            Set(value As Color)
                SetProp("BorderHighlightColor", value)
            End Set
        End Property

        Public Property EnableElementShadow As Boolean
            Get
                Return GetProp("EnableElementShadow", False)
            End Get
            Set(value As Boolean)
                SetProp("EnableElementShadow", value)
            End Set
        End Property

        ''' <summary>With a shape set, the control's window takes the shape's outline.</summary>
        Public Property ApplyShapeToControl As Boolean
            Get
                Return GetProp("ApplyShapeToControl", False)
            End Get
            Set(value As Boolean)
                SetProp("ApplyShapeToControl", value)
            End Set
        End Property

        Protected Overrides Sub OnPropertyChanged(name As String)
            MyBase.OnPropertyChanged(name)
            If name = "Shape" OrElse name = "ApplyShapeToControl" Then ApplyShape()
        End Sub

        Protected Overrides Sub OnVisibilityChanged()
            MyBase.OnVisibilityChanged()
            If _owner IsNot Nothing Then _owner.Visible = (Visibility = ElementVisibility.Visible)
        End Sub

        Private Sub ApplyShape()
            If _owner Is Nothing Then Return
            If ApplyShapeToControl AndAlso Shape IsNot Nothing AndAlso _owner.Width > 0 AndAlso _owner.Height > 0 Then
                Using path = Shape.CreatePath(New Rectangle(0, 0, _owner.Width, _owner.Height))
                    _owner.Region = New Region(path)
                End Using
            ElseIf _owner.Region IsNot Nothing AndAlso Not ApplyShapeToControl Then
                _owner.Region = Nothing
            End If
        End Sub
    End Class

    ''' <summary>An element a user can click: menu items, command bar items, ribbon items.</summary>
    Public Class RadItem
        Inherits VisualElement

        Private _host As ToolStripItem
        Private _hostMade As Boolean

        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler
        Public Event TextChanged As EventHandler

        Public Property AccessibleDescription As String
            Get
                Return GetProp("AccessibleDescription", "")
            End Get
            Set(value As String)
                SetProp("AccessibleDescription", value)
            End Set
        End Property

        Public Property AccessibleName As String
            Get
                Return GetProp("AccessibleName", "")
            End Get
            Set(value As String)
                SetProp("AccessibleName", value)
            End Set
        End Property

        Public Property UseCompatibleTextRendering As Boolean
            Get
                Return GetProp("UseCompatibleTextRendering", True)
            End Get
            Set(value As Boolean)
                SetProp("UseCompatibleTextRendering", value)
            End Set
        End Property

        Public Property TextOrientation As Orientation
            Get
                Return GetProp("TextOrientation", Orientation.Horizontal)
            End Get
            Set(value As Orientation)
                SetProp("TextOrientation", value)
            End Set
        End Property

        Public Property VisualState As String
            Get
                Return GetProp(Of String)("VisualState")
            End Get
            Set(value As String)
                SetProp("VisualState", value)
            End Set
        End Property

        ''' <summary>The WinForms item that shows this item in a menu strip or tool strip, if it has one.</summary>
        Public ReadOnly Property HostItem As ToolStripItem
            Get
                If Not _hostMade Then
                    _hostMade = True
                    _host = CreateHostItem()
                    If _host IsNot Nothing Then
                        _host.Name = Name
                        _host.Tag = Me
                        SyncHost()
                        AddHandler _host.Click, Sub(s, e) OnClick(e)
                        AddHandler _host.DoubleClick, Sub(s, e) RaiseEvent DoubleClick(Me, e)
                    End If
                End If
                Return _host
            End Get
        End Property

        ''' <summary>Makes the WinForms counterpart; items without one return Nothing.</summary>
        Protected Overridable Function CreateHostItem() As ToolStripItem
            Return Nothing
        End Function

        ''' <summary>Hands the item's properties on to its WinForms counterpart.</summary>
        Protected Overridable Sub SyncHost(Optional name As String = Nothing)
            If _host Is Nothing Then Return
            If name Is Nothing OrElse name = "Text" Then _host.Text = Text
            If name Is Nothing OrElse name = "Name" Then _host.Name = Me.Name
            If name Is Nothing OrElse name = "Enabled" Then _host.Enabled = Enabled
            If name Is Nothing OrElse name = "ToolTipText" Then _host.ToolTipText = ToolTipText
            If name Is Nothing OrElse name = "Image" Then _host.Image = Image
            If name Is Nothing OrElse name = "Font" Then
                If Font IsNot Nothing Then _host.Font = Font
            End If
            If name Is Nothing OrElse name = "ForeColor" Then
                If Not ForeColor.IsEmpty Then _host.ForeColor = ForeColor
            End If
            If name Is Nothing OrElse name = "BackColor" Then
                If Not BackColor.IsEmpty Then _host.BackColor = BackColor
            End If
            If name Is Nothing OrElse name = "Visibility" Then _host.Available = (Visibility = ElementVisibility.Visible)
            If name Is Nothing OrElse name = "AccessibleName" Then _host.AccessibleName = AccessibleName
            If name Is Nothing OrElse name = "AccessibleDescription" Then _host.AccessibleDescription = AccessibleDescription
            If name Is Nothing OrElse name = "DisplayStyle" Then
                Select Case DisplayStyle
                    Case DisplayStyle.Image : _host.DisplayStyle = ToolStripItemDisplayStyle.Image
                    Case DisplayStyle.Text : _host.DisplayStyle = ToolStripItemDisplayStyle.Text
                    Case DisplayStyle.None : _host.DisplayStyle = ToolStripItemDisplayStyle.None
                    Case Else : _host.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                End Select
            End If
        End Sub

        Protected Overrides Sub OnPropertyChanged(name As String)
            MyBase.OnPropertyChanged(name)
            SyncHost(name)
            If name = "Text" Then RaiseEvent TextChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Raises Click as a user's click does.</summary>
        Public Overridable Sub PerformClick()
            OnClick(EventArgs.Empty)
        End Sub

        Protected Overridable Sub OnClick(e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub
    End Class

    ''' <summary>A list of items; the owner hears of every item that comes or goes.</summary>
    Public Class RadItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of RadItem)

        ''' <summary>Called after an item was put in (item, index).</summary>
        Friend ItemInserted As Action(Of RadItem, Integer)
        ''' <summary>Called after an item was taken out.</summary>
        Friend ItemRemoved As Action(Of RadItem)

        Public Sub AddRange(items As IEnumerable(Of RadItem))
            If items Is Nothing Then Return
            For Each it In items.ToList()
                Add(it)
            Next
        End Sub

        Public Sub AddRange(ParamArray items As RadItem())
            AddRange(DirectCast(items, IEnumerable(Of RadItem)))
        End Sub

        Public Function IndexOf(name As String) As Integer
            For i = 0 To Count - 1
                If Me(i).Name = name Then Return i
            Next
            Return -1
        End Function

        Default Public Overloads ReadOnly Property Item(name As String) As RadItem
            Get
                Dim i = IndexOf(name)
                Return If(i < 0, Nothing, Me(i))
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As RadItem)
            MyBase.InsertItem(index, item)
            If ItemInserted IsNot Nothing Then ItemInserted(item, index)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim old = Me(index)
            MyBase.RemoveItem(index)
            If ItemRemoved IsNot Nothing Then ItemRemoved(old)
        End Sub

        Protected Overrides Sub ClearItems()
            Dim old = Me.ToList()
            MyBase.ClearItems()
            If ItemRemoved IsNot Nothing Then
                For Each it In old
                    ItemRemoved(it)
                Next
            End If
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As RadItem)
            RemoveItem(index)
            InsertItem(index, item)
        End Sub
    End Class

    ''' <summary>The items an element or control owns.</summary>
    Public Class RadItemOwnerCollection
        Inherits RadItemCollection
    End Class

    ''' <summary>Event args of a tool tip request: the handler sets the text to show.</summary>
    Public Class ToolTipTextNeededEventArgs
        Inherits EventArgs

        Public Sub New(toolTipText As String)
            Me.ToolTipText = toolTipText
        End Sub

        Public Sub New(toolTipText As String, offset As Size)
            Me.ToolTipText = toolTipText
            Me.Offset = offset
        End Sub

        Public Property ToolTipText As String
        Public Property Offset As Size
        Public Property ToolTip As ToolTip
    End Class

End Namespace
