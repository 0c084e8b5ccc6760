' Stand-in for Telerik UI for WinForms (not served by any registry): the command bar.
' RadCommandBar is a WinForms ToolStrip: the items of all its rows and strips stand in one line,
' strip after strip, each item through its WinForms counterpart (button, label, text box, separator).
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Telerik.WinControls.UI

    ''' <summary>Base of the elements of a command bar.</summary>
    Public Class RadCommandBarVisualElement
        Inherits RadItem

        ''' <summary>
        ''' DisplayName and Orientation are only stored in this stub, so a vertical orientation
        ''' never stacks items top to bottom the way a vertical Telerik command bar does.
        ''' </summary>
        Public Property DisplayName As String = ""
        Public Property Orientation As Orientation = Orientation.Horizontal
    End Class

    ''' <summary>Base of every item a strip holds.</summary>
    Public Class RadCommandBarBaseItem
        Inherits RadCommandBarVisualElement

        ''' <summary>
        ''' These two flags are only stored in this stub, and there is no overflow menu. Every item
        ''' stays in the tool strip, while Telerik leaves an item out of its strip when
        ''' VisibleInStrip is False.
        ''' </summary>
        Public Property VisibleInStrip As Boolean = True
        Public Property VisibleInOverflowMenu As Boolean = True

        ''' <summary>The strip holding this item, so it can show it again when its visibility changes.</summary>
        Friend Property Strip As CommandBarStripElement

        Protected Overrides Sub OnVisibilityChanged()
            MyBase.OnVisibilityChanged()
            If Strip IsNot Nothing Then Strip.Changed()
        End Sub
    End Class

    Public Class CommandBarButton
        Inherits RadCommandBarBaseItem

        Private _drawText As Boolean
        Private _drawImage As Boolean = True

        Protected Overrides Function CreateHostItem() As ToolStripItem
            Return New ToolStripButton()
        End Function

        Public Property DrawText As Boolean
            Get
                Return _drawText
            End Get
            Set(value As Boolean)
                _drawText = value
                ApplyDraw()
            End Set
        End Property

        Public Property DrawImage As Boolean
            Get
                Return _drawImage
            End Get
            Set(value As Boolean)
                _drawImage = value
                ApplyDraw()
            End Set
        End Property

        Protected Overrides Sub SyncHost(Optional name As String = Nothing)
            MyBase.SyncHost(name)
            If name Is Nothing OrElse name = "Image" OrElse name = "DisplayStyle" Then ApplyDraw()
        End Sub

        ''' <summary>A button shows its text when told to, or when it has no image to show.</summary>
        Private Sub ApplyDraw()
            Dim host = HostItem
            If host Is Nothing Then Return
            Dim showImage = _drawImage AndAlso Image IsNot Nothing
            Dim showText = _drawText OrElse Not showImage
            If showImage AndAlso showText Then
                host.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            ElseIf showImage Then
                host.DisplayStyle = ToolStripItemDisplayStyle.Image
            Else
                host.DisplayStyle = ToolStripItemDisplayStyle.Text
            End If
        End Sub
    End Class

    Public Class CommandBarToggleButton
        Inherits CommandBarButton

        Protected Overrides Function CreateHostItem() As ToolStripItem
            Return New ToolStripButton() With {.CheckOnClick = True}
        End Function

        Public Property ToggleState As Enumerations.ToggleState
            Get
                Return If(DirectCast(HostItem, ToolStripButton).Checked, Enumerations.ToggleState.On, Enumerations.ToggleState.Off)
            End Get
            Set(value As Enumerations.ToggleState)
                DirectCast(HostItem, ToolStripButton).Checked = (value = Enumerations.ToggleState.On)
            End Set
        End Property
    End Class

    Public Class CommandBarLabel
        Inherits RadCommandBarBaseItem

        Protected Overrides Function CreateHostItem() As ToolStripItem
            Return New ToolStripLabel()
        End Function
    End Class

    Public Class CommandBarSeparator
        Inherits RadCommandBarBaseItem

        Protected Overrides Function CreateHostItem() As ToolStripItem
            Return New ToolStripSeparator()
        End Function
    End Class

    ''' <summary>A text box in a strip; what the user types is the item's Text.</summary>
    Public Class CommandBarTextBox
        Inherits RadCommandBarBaseItem

        Public Event KeyDown As KeyEventHandler
        Public Event KeyPress As KeyPressEventHandler

        Protected Overrides Function CreateHostItem() As ToolStripItem
            Dim tb As New ToolStripTextBox()
            ' A rebuild of the bar drops its text boxes without disposing them; Mono's finalizer would lay them out with a font that is gone.
            GC.SuppressFinalize(tb)
            tb.TextBox.MinimumSize = New Size(50, 0)
            AddHandler tb.TextChanged, Sub(s, e) Text = tb.Text
            AddHandler tb.KeyDown, Sub(s, e) RaiseEvent KeyDown(Me, e)
            AddHandler tb.KeyPress, Sub(s, e) RaiseEvent KeyPress(Me, e)
            Return tb
        End Function

        ''' <summary>
        ''' NullText is only stored in this stub and never shown, while Telerik's text box shows it
        ''' as a hint when the box is empty.
        ''' </summary>
        Public Property NullText As String = ""
    End Class

    ''' <summary>A drop-down list in a strip.</summary>
    Public Class CommandBarDropDownList
        Inherits RadCommandBarBaseItem

        Public Event SelectedIndexChanged As Data.PositionChangedEventHandler

        Protected Overrides Function CreateHostItem() As ToolStripItem
            Dim cb As New ToolStripComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList}
            AddHandler cb.SelectedIndexChanged, Sub(s, e) RaiseEvent SelectedIndexChanged(Me, New Data.PositionChangedEventArgs(cb.SelectedIndex))
            Return cb
        End Function

        Public ReadOnly Property ComboBox As ToolStripComboBox
            Get
                Return DirectCast(HostItem, ToolStripComboBox)
            End Get
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return ComboBox.SelectedIndex
            End Get
            Set(value As Integer)
                ComboBox.SelectedIndex = value
            End Set
        End Property
    End Class

    ''' <summary>The button at the end of a strip that lists hidden items; kept for its visibility.</summary>
    Public Class RadCommandBarOverflowButton
        Inherits RadCommandBarVisualElement
    End Class

    ''' <summary>A strip of items in a row.</summary>
    Public Class CommandBarStripElement
        Inherits RadCommandBarVisualElement

        Private ReadOnly _items As New RadItemOwnerCollection()

        Public Sub New()
            OverflowButton = AddChild(New RadCommandBarOverflowButton())
            _items.ItemInserted = Sub(item, index)
                                      Dim b = TryCast(item, RadCommandBarBaseItem)
                                      If b IsNot Nothing Then b.Strip = Me
                                      Changed()
                                  End Sub
            _items.ItemRemoved = Sub(item) Changed()
        End Sub

        Public ReadOnly Property Items As RadItemOwnerCollection
            Get
                Return _items
            End Get
        End Property

        Public ReadOnly Property OverflowButton As RadCommandBarOverflowButton
        Public Property StretchHorizontally2 As Boolean
        ''' <summary>
        ''' EnableDragging is only stored in this stub, and the bar's grip is hidden, so strips
        ''' can't be dragged, while in Telerik the user can drag strips to move them.
        ''' </summary>
        Public Property EnableDragging As Boolean = True

        ''' <summary>The row holding this strip.</summary>
        Friend Property Row As CommandBarRowElement

        Friend Sub Changed()
            If Row IsNot Nothing Then Row.Changed()
        End Sub

        Protected Overrides Sub OnVisibilityChanged()
            MyBase.OnVisibilityChanged()
            Changed()
        End Sub
    End Class

    ''' <summary>The strips of a row, in order.</summary>
    Public Class CommandBarStripElementCollection
        Inherits System.Collections.ObjectModel.Collection(Of CommandBarStripElement)

        Friend Owner As CommandBarRowElement

        Public Sub AddRange(ParamArray strips As CommandBarStripElement())
            For Each s In strips
                Add(s)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As CommandBarStripElement)
            MyBase.InsertItem(index, item)
            item.Row = Owner
            Owner.Changed()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Row = Nothing
            MyBase.RemoveItem(index)
            Owner.Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each s In Me
                s.Row = Nothing
            Next
            MyBase.ClearItems()
            Owner.Changed()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As CommandBarStripElement)
            MyBase.SetItem(index, item)
            item.Row = Owner
            Owner.Changed()
        End Sub
    End Class

    ''' <summary>A row of strips in a command bar.</summary>
    Public Class CommandBarRowElement
        Inherits RadCommandBarVisualElement

        Private ReadOnly _strips As New CommandBarStripElementCollection()

        Public Sub New()
            _strips.Owner = Me
        End Sub

        Public ReadOnly Property Strips As CommandBarStripElementCollection
            Get
                Return _strips
            End Get
        End Property

        Friend Property Bar As RadCommandBar

        Friend Sub Changed()
            If Bar IsNot Nothing Then Bar.RebuildItems()
        End Sub
    End Class

    ''' <summary>The rows of a command bar, in order.</summary>
    Public Class CommandBarRowElementCollection
        Inherits System.Collections.ObjectModel.Collection(Of CommandBarRowElement)

        Friend Owner As RadCommandBar

        Public Sub AddRange(ParamArray rows As CommandBarRowElement())
            For Each r In rows
                Add(r)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As CommandBarRowElement)
            MyBase.InsertItem(index, item)
            item.Bar = Owner
            Owner.RebuildItems()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Bar = Nothing
            MyBase.RemoveItem(index)
            Owner.RebuildItems()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each r In Me
                r.Bar = Nothing
            Next
            MyBase.ClearItems()
            Owner.RebuildItems()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As CommandBarRowElement)
            MyBase.SetItem(index, item)
            item.Bar = Owner
            Owner.RebuildItems()
        End Sub
    End Class

    ''' <summary>The element of a command bar: its rows.</summary>
    Public Class RadCommandBarElement
        Inherits RadItem

        Private ReadOnly _bar As RadCommandBar

        Public Sub New(bar As RadCommandBar)
            _bar = bar
            OwnerControl = bar
        End Sub

        Public ReadOnly Property Rows As CommandBarRowElementCollection
            Get
                Return _bar.Rows
            End Get
        End Property
    End Class

    ''' <summary>Telerik's command bar: a WinForms ToolStrip showing the items of its rows and strips.</summary>
    Public Class RadCommandBar
        Inherits ToolStrip
        Implements ISupportInitialize

        Private ReadOnly _rows As New CommandBarRowElementCollection()
        Private ReadOnly _root As RootRadElement
        Private ReadOnly _element As RadCommandBarElement
        Private _initializing As Boolean

        Public Sub New()
            MyBase.New()
            _rows.Owner = Me
            _element = New RadCommandBarElement(Me)
            _root = RadControlSupport.MakeRoot(Me, _element)
            GripStyle = ToolStripGripStyle.Hidden
        End Sub

        ''' <summary>
        ''' In this stub ThemeName is only stored and changes nothing, while Telerik controls take
        ''' on the look of the named theme.
        ''' </summary>
        Public Property ThemeName As String = ""

        Public ReadOnly Property Rows As CommandBarRowElementCollection
            Get
                Return _rows
            End Get
        End Property

        Public ReadOnly Property CommandBarElement As RadCommandBarElement
            Get
                Return _element
            End Get
        End Property

        Public ReadOnly Property RootElement As RootRadElement
            Get
                Return _root
            End Get
        End Property

        Public Function GetChildAt(index As Integer) As RadElement
            Return _root.GetChildAt(index)
        End Function

        ''' <summary>Puts the items of every visible strip into the tool strip, a separator between strips.</summary>
        Friend Sub RebuildItems()
            If _initializing Then Return
            SuspendLayout()
            Try
                MyBase.Items.Clear()
                Dim first = True
                For Each row In _rows
                    If row.Visibility = ElementVisibility.Collapsed Then Continue For
                    For Each strip In row.Strips
                        If strip.Visibility = ElementVisibility.Collapsed Then Continue For
                        If Not first Then MyBase.Items.Add(New ToolStripSeparator())
                        first = False
                        For Each item In strip.Items
                            Dim host = item.HostItem
                            If host Is Nothing Then Continue For
                            If item.Visibility = ElementVisibility.Collapsed Then Continue For
                            MyBase.Items.Add(host)
                            ' A Hidden item gets Available = False here, which takes it out of the
                            ' tool strip's layout. In Telerik, a Hidden element keeps its space,
                            ' and only a Collapsed element gives it up.
                            host.Available = (item.Visibility = ElementVisibility.Visible)
                        Next
                    Next
                Next
            Finally
                ResumeLayout()
            End Try
        End Sub

        ''' <summary>True between BeginInit and EndInit of the designer code.</summary>
        Protected ReadOnly Property IsInitializing As Boolean
            Get
                Return _initializing
            End Get
        End Property

        Public Overridable Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            RebuildItems()
        End Sub
    End Class

End Namespace
