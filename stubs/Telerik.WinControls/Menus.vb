' Stand-in for Telerik UI for WinForms (not served by any registry): menus.
' RadMenu is a WinForms MenuStrip; each RadMenuItem is an element (a RadItem) that shows itself
' through a ToolStripMenuItem, so clicks, texts, colours and Visibility reach the screen.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Telerik.WinControls.Primitives

Namespace Telerik.WinControls.UI

    ''' <summary>Keeps a WinForms item list in step with an element's item collection.</summary>
    Friend Module HostItemSync

        ''' <summary>Items put into the collection show up in the WinForms list at the same place.</summary>
        Sub Attach(items As RadItemCollection, target As Func(Of ToolStripItemCollection))
            items.ItemInserted =
                Sub(item, index)
                    Dim host = item.HostItem
                    If host Is Nothing Then Return
                    Dim list = target()
                    Dim before = 0
                    For i = 0 To index - 1
                        If items(i).HostItem IsNot Nothing AndAlso list.Contains(items(i).HostItem) Then before += 1
                    Next
                    If list.Contains(host) Then list.Remove(host)
                    list.Insert(Math.Min(before, list.Count), host)
                End Sub
            items.ItemRemoved =
                Sub(item)
                    Dim host = item.HostItem
                    If host Is Nothing Then Return
                    Dim list = target()
                    If list.Contains(host) Then list.Remove(host)
                End Sub
        End Sub
    End Module

    ''' <summary>Paints a strip in its BackColor and each item in its own BackColor when it has one,
    ''' so colours set through the element tree show; hover and pressed looks stay the usual ones.</summary>
    Friend Class ColorStripRenderer
        Inherits ToolStripProfessionalRenderer

        Protected Overrides Sub OnRenderToolStripBackground(e As ToolStripRenderEventArgs)
            If TypeOf e.ToolStrip Is ToolStripDropDown Then
                MyBase.OnRenderToolStripBackground(e)
                Return
            End If
            Using b As New SolidBrush(e.ToolStrip.BackColor)
                e.Graphics.FillRectangle(b, e.AffectedBounds)
            End Using
        End Sub

        Protected Overrides Sub OnRenderMenuItemBackground(e As ToolStripItemRenderEventArgs)
            If e.Item.Selected OrElse e.Item.Pressed OrElse e.Item.BackColor.A = 0 OrElse TypeOf e.ToolStrip Is ToolStripDropDown Then
                MyBase.OnRenderMenuItemBackground(e)
                Return
            End If
            Using b As New SolidBrush(e.Item.BackColor)
                e.Graphics.FillRectangle(b, New Rectangle(Point.Empty, e.Item.Size))
            End Using
        End Sub
    End Class

    ''' <summary>A menu entry; its sub items open as a drop-down.</summary>
    Public Class RadMenuItem
        Inherits RadItem

        Private ReadOnly _items As New RadItemOwnerCollection()

        Public Sub New()
            FillPrimitive = AddChild(New FillPrimitive())
            BorderPrimitive = AddChild(New BorderPrimitive())
            AddHandler FillPrimitive.PropertyChanged,
                Sub(s, e)
                    If e.PropertyName = "BackColor" AndAlso HostItem IsNot Nothing Then HostItem.BackColor = FillPrimitive.BackColor
                End Sub
            HostItemSync.Attach(_items, Function() DirectCast(HostItem, ToolStripMenuItem).DropDownItems)
        End Sub

        Public Sub New(text As String)
            Me.New()
            Me.Text = text
        End Sub

        Public Sub New(text As String, tag As Object)
            Me.New(text)
            Me.Tag = tag
        End Sub

        Public ReadOnly Property FillPrimitive As FillPrimitive
        Public ReadOnly Property BorderPrimitive As BorderPrimitive

        Public ReadOnly Property Items As RadItemOwnerCollection
            Get
                Return _items
            End Get
        End Property

        ''' <summary>
        ''' HintText is only stored in this stub and never reaches the ToolStripMenuItem. In
        ''' Telerik, the hint is drawn beside the item's text.
        ''' </summary>
        Public Property HintText As String = ""

        Public Property IsChecked As Boolean
            Get
                Return DirectCast(HostItem, ToolStripMenuItem).Checked
            End Get
            Set(value As Boolean)
                DirectCast(HostItem, ToolStripMenuItem).Checked = value
            End Set
        End Property

        Public Property CheckOnClick As Boolean
            Get
                Return DirectCast(HostItem, ToolStripMenuItem).CheckOnClick
            End Get
            Set(value As Boolean)
                DirectCast(HostItem, ToolStripMenuItem).CheckOnClick = value
            End Set
        End Property

        Protected Overrides Function CreateHostItem() As ToolStripItem
            Return New ToolStripMenuItem()
        End Function
    End Class

    ''' <summary>A line between menu entries.</summary>
    Public Class RadMenuSeparatorItem
        Inherits RadItem

        Protected Overrides Function CreateHostItem() As ToolStripItem
            Return New ToolStripSeparator()
        End Function
    End Class

    ''' <summary>A menu entry that shows a header text only.</summary>
    Public Class RadMenuHeaderItem
        Inherits RadItem

        Protected Overrides Function CreateHostItem() As ToolStripItem
            Return New ToolStripLabel()
        End Function
    End Class

    ''' <summary>The element of a menu bar.</summary>
    Public Class RadMenuElement
        Inherits RadItem

        Public Sub New(owner As Control)
            OwnerControl = owner
            MenuFill = AddChild(New FillPrimitive())
            MenuBorder = AddChild(New BorderPrimitive())
            AddHandler MenuFill.PropertyChanged,
                Sub(s, e)
                    If e.PropertyName = "BackColor" AndAlso Not MenuFill.BackColor.IsEmpty Then RadControlSupport.SetBackColor(owner, MenuFill.BackColor)
                End Sub
        End Sub

        Public ReadOnly Property MenuFill As FillPrimitive
        Public ReadOnly Property MenuBorder As BorderPrimitive
    End Class

    ''' <summary>Telerik's menu bar: a WinForms MenuStrip whose Items are RadItems.</summary>
    Public Class RadMenu
        Inherits MenuStrip
        Implements ISupportInitialize

        Private ReadOnly _items As New RadItemOwnerCollection()
        Private ReadOnly _root As RootRadElement
        Private ReadOnly _element As RadMenuElement

        Public Sub New()
            _element = New RadMenuElement(Me)
            _root = RadControlSupport.MakeRoot(Me, _element)
            HostItemSync.Attach(_items, Function() MyBase.Items)
            Renderer = New ColorStripRenderer()
        End Sub

        ''' <summary>
        ''' ThemeName is only stored in this stub and no theme is applied. In Telerik, setting it
        ''' restyles the control with that theme.
        ''' </summary>
        Public Property ThemeName As String = ""
        ''' <summary>
        ''' DropDownAnimationEnabled is only stored here and changes nothing on screen. In Telerik,
        ''' it turns the animation of opening drop-downs on or off.
        ''' </summary>
        Public Property DropDownAnimationEnabled As Boolean
        Public Property AllItemsEqualHeight As Boolean

        Public Shadows ReadOnly Property Items As RadItemOwnerCollection
            Get
                Return _items
            End Get
        End Property

        Public ReadOnly Property RootElement As RootRadElement
            Get
                Return _root
            End Get
        End Property

        Public ReadOnly Property MenuElement As RadMenuElement
            Get
                Return _element
            End Get
        End Property

        Public Function GetChildAt(index As Integer) As RadElement
            Return _root.GetChildAt(index)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A pop-up list of items: a WinForms ContextMenuStrip whose Items are RadItems.</summary>
    Public Class RadItemsPopupControl
        Inherits Component

        Private ReadOnly _items As New RadItemOwnerCollection()
        Private ReadOnly _strip As New ContextMenuStrip()

        Public Event PopupOpening As CancelEventHandler
        Public Event PopupClosed As EventHandler

        Public Sub New()
            HostItemSync.Attach(_items, Function() _strip.Items)
            AddHandler _strip.Opening, Sub(s, e) RaiseEvent PopupOpening(Me, e)
            AddHandler _strip.Closed, Sub(s, e) RaiseEvent PopupClosed(Me, EventArgs.Empty)
        End Sub

        Public ReadOnly Property Items As RadItemOwnerCollection
            Get
                Return _items
            End Get
        End Property

        ''' <summary>The WinForms menu that shows the items.</summary>
        Public ReadOnly Property DropDown As ContextMenuStrip
            Get
                Return _strip
            End Get
        End Property

        ''' <summary>
        ''' As on RadMenu, ThemeName is only stored here and styles nothing. In Telerik, setting it
        ''' applies that theme to the pop-up.
        ''' </summary>
        Public Property ThemeName As String = ""

        Public Sub Show(control As Control, location As Point)
            _strip.Show(control, location)
        End Sub

        Public Sub Show(screenLocation As Point)
            _strip.Show(screenLocation)
        End Sub

        Public Sub ClosePopup()
            _strip.Close()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _strip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>The drop-down menu of a control.</summary>
    Public Class RadDropDownMenu
        Inherits RadItemsPopupControl
    End Class

    ''' <summary>A context menu component: items shown at a place on demand.</summary>
    Public Class RadContextMenu
        Inherits Component

        Private ReadOnly _menu As New RadDropDownMenu()

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Items As RadItemOwnerCollection
            Get
                Return _menu.Items
            End Get
        End Property

        Public ReadOnly Property DropDown As RadDropDownMenu
            Get
                Return _menu
            End Get
        End Property

        ''' <summary>
        ''' ThemeName is only stored here and is not passed on to the drop-down menu. In Telerik,
        ''' setting it applies that theme to the context menu.
        ''' </summary>
        Public Property ThemeName As String = ""

        Public Sub Show(screenLocation As Point)
            _menu.Show(screenLocation)
        End Sub

        Public Sub Show(control As Control, x As Integer, y As Integer)
            _menu.Show(control, New Point(x, y))
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _menu.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
