' Stand-in for Telerik UI for WinForms (not served by any registry): the ribbon bar.
' RadRibbonBar is a WinForms control with two tool strips: the tabs on top, the groups of the
' selected tab below. A click on a tab selects it and raises the tab's Click.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Telerik.WinControls.UI

    Public Enum RibbonLayout
        [Default] = 0
        Simplified = 1
    End Enum

    ''' <summary>A tab of the ribbon; its groups show while it is selected.</summary>
    Public Class RibbonTab
        Inherits RadItem

        Private ReadOnly _items As New RadItemOwnerCollection()

        Public Sub New()
            _items.ItemInserted = Sub(item, index) Changed()
            _items.ItemRemoved = Sub(item) Changed()
        End Sub

        Public Sub New(text As String)
            Me.New()
            Me.Text = text
        End Sub

        ''' <summary>The groups of the tab.</summary>
        Public ReadOnly Property Items As RadItemOwnerCollection
            Get
                Return _items
            End Get
        End Property

        Public Property IsSelected As Boolean
            Get
                Return Bar IsNot Nothing AndAlso Bar.SelectedCommandTab Is Me
            End Get
            Set(value As Boolean)
                If value AndAlso Bar IsNot Nothing Then Bar.SelectedCommandTab = Me
            End Set
        End Property

        Friend Property Bar As RadRibbonBar

        Friend Sub Changed()
            If Bar IsNot Nothing Then Bar.RebuildGroups()
        End Sub

        Protected Overrides Function CreateHostItem() As ToolStripItem
            Return New ToolStripButton()
        End Function

        Protected Overrides Sub OnClick(e As EventArgs)
            If Bar IsNot Nothing Then Bar.SelectedCommandTab = Me
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnVisibilityChanged()
            MyBase.OnVisibilityChanged()
            Changed()
        End Sub
    End Class

    ''' <summary>A group of commands in a ribbon tab.</summary>
    Public Class RadRibbonBarGroup
        Inherits RadItem

        Private ReadOnly _items As New RadItemOwnerCollection()

        Public Sub New()
            _items.ItemInserted = Sub(item, index) Changed()
            _items.ItemRemoved = Sub(item) Changed()
        End Sub

        Public ReadOnly Property Items As RadItemOwnerCollection
            Get
                Return _items
            End Get
        End Property

        Public Property Orientation As Orientation = Orientation.Horizontal
        Public Property ShowBorder As Boolean = True

        Friend Sub Changed()
            If Owner IsNot Nothing Then Owner.Changed()
        End Sub

        Friend Property Owner As RibbonTab

        Protected Overrides Sub OnVisibilityChanged()
            MyBase.OnVisibilityChanged()
            Changed()
        End Sub
    End Class

    ''' <summary>A button group inside a ribbon group.</summary>
    Public Class RadRibbonBarButtonGroup
        Inherits RadItem

        ''' <summary>
        ''' This collection has no change callbacks, unlike a group's, so items added or removed
        ''' after the groups are built do not show until the ribbon rebuilds for another reason,
        ''' whereas Telerik updates a button group as its items change.
        ''' </summary>
        Public ReadOnly Property Items As New RadItemOwnerCollection()
        Public Property Orientation As Orientation = Orientation.Horizontal
        Public Property ShowBorder As Boolean
    End Class

    ''' <summary>The application (file) button of a ribbon.</summary>
    Public Class RadApplicationMenuButtonElement
        Inherits RadItem

        ''' <summary>
        ''' These items are never put on the File drop-down button, so the application menu opens
        ''' empty here, whereas Telerik shows them in its application menu.
        ''' </summary>
        Public ReadOnly Property Items As New RadItemOwnerCollection()
    End Class

    ''' <summary>The quick access tool bar of a ribbon.</summary>
    Public Class RadQuickAccessToolBar
        Inherits RadItem

        ''' <summary>
        ''' Nothing in this collection is ever shown, since the tab strip takes only the File button
        ''' and the tabs, whereas Telerik shows these items in the quick access bar.
        ''' </summary>
        Public ReadOnly Property Items As New RadItemOwnerCollection()
    End Class

    ''' <summary>The element of a ribbon bar: application button, quick access bar, tabs.</summary>
    Public Class RadRibbonBarElement
        Inherits RadItem

        Private ReadOnly _bar As RadRibbonBar

        Public Sub New(bar As RadRibbonBar)
            _bar = bar
            OwnerControl = bar
            ApplicationButtonElement = AddChild(New RadApplicationMenuButtonElement())
            QuickAccessToolBar = AddChild(New RadQuickAccessToolBar())
            AddHandler ApplicationButtonElement.VisibilityChanged, Sub(s, e) bar.RebuildTabs()
        End Sub

        Public ReadOnly Property ApplicationButtonElement As RadApplicationMenuButtonElement
        Public ReadOnly Property QuickAccessToolBar As RadQuickAccessToolBar

        Public ReadOnly Property CommandTabs As RadItemOwnerCollection
            Get
                Return _bar.CommandTabs
            End Get
        End Property

        Public Property LayoutMode As RibbonLayout
            Get
                Return _bar.LayoutMode
            End Get
            Set(value As RibbonLayout)
                _bar.LayoutMode = value
            End Set
        End Property
    End Class

    ''' <summary>Telerik's ribbon bar: tabs on top, the selected tab's groups below.</summary>
    Public Class RadRibbonBar
        Inherits UserControl
        Implements ISupportInitialize

        Private ReadOnly _tabs As New RadItemOwnerCollection()
        Private ReadOnly _tabStrip As New ToolStrip() With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top}
        Private ReadOnly _groupStrip As New ToolStrip() With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Fill}
        Private ReadOnly _appButton As New ToolStripDropDownButton()
        Private ReadOnly _root As RootRadElement
        Private ReadOnly _element As RadRibbonBarElement
        Private _selected As RibbonTab
        Private _layout As RibbonLayout
        Private _initializing As Boolean

        Public Event CommandTabSelected As EventHandler

        Public Sub New()
            _element = New RadRibbonBarElement(Me)
            _root = RadControlSupport.MakeRoot(Me, _element)
            _tabs.ItemInserted = Sub(item, index)
                                     Dim t = TryCast(item, RibbonTab)
                                     If t IsNot Nothing Then t.Bar = Me
                                     If _selected Is Nothing AndAlso t IsNot Nothing Then _selected = t
                                     RebuildTabs()
                                 End Sub
            _tabs.ItemRemoved = Sub(item)
                                    Dim t = TryCast(item, RibbonTab)
                                    If t IsNot Nothing Then t.Bar = Nothing
                                    If _selected Is item Then _selected = _tabs.OfType(Of RibbonTab)().FirstOrDefault()
                                    RebuildTabs()
                                End Sub
            _appButton.Text = "File"
            Dock = DockStyle.Top
            Height = 110
            Controls.Add(_groupStrip)
            Controls.Add(_tabStrip)
        End Sub

        ''' <summary>
        ''' These properties are only stored and change nothing on screen, and StartButtonImage
        ''' never reaches the File button; in Telerik, ThemeName applies the named theme and the
        ''' Show properties show or hide the ribbon's buttons.
        ''' </summary>
        Public Property ThemeName As String = ""
        Public Property ShowLayoutModeButton As Boolean = True
        Public Property ShowExpandButton As Boolean = True
        Public Property ShowHelpButton As Boolean
        Public Property EnableKeyMap As Boolean = True
        Public Property StartButtonImage As Image

        ''' <summary>The tabs of the ribbon.</summary>
        Public ReadOnly Property CommandTabs As RadItemOwnerCollection
            Get
                Return _tabs
            End Get
        End Property

        Public ReadOnly Property RibbonBarElement As RadRibbonBarElement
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

        ''' <summary>Simplified shows the commands in one low row.</summary>
        Public Property LayoutMode As RibbonLayout
            Get
                Return _layout
            End Get
            Set(value As RibbonLayout)
                ' Simplified only lowers the control from 110 to 60 pixels here, keeping the same
                ' strips and items, whereas Telerik lays the commands out in one row.
                _layout = value
                Height = If(value = RibbonLayout.Simplified, 60, 110)
            End Set
        End Property

        Public Property SelectedCommandTab As RibbonTab
            Get
                Return _selected
            End Get
            Set(value As RibbonTab)
                If _selected Is value Then Return
                _selected = value
                RebuildTabs()
                RaiseEvent CommandTabSelected(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>Shows the tabs; the selected one is marked.</summary>
        Friend Sub RebuildTabs()
            If _initializing Then Return
            _tabStrip.SuspendLayout()
            _tabStrip.Items.Clear()
            If _element.ApplicationButtonElement.Visibility = ElementVisibility.Visible Then _tabStrip.Items.Add(_appButton)
            For Each it In _tabs
                Dim host = TryCast(it.HostItem, ToolStripButton)
                If host Is Nothing OrElse it.Visibility = ElementVisibility.Collapsed Then Continue For
                host.Checked = (it Is _selected)
                _tabStrip.Items.Add(host)
            Next
            _tabStrip.ResumeLayout()
            RebuildGroups()
        End Sub

        ''' <summary>Shows the groups of the selected tab, a separator between groups.</summary>
        Friend Sub RebuildGroups()
            If _initializing Then Return
            _groupStrip.SuspendLayout()
            _groupStrip.Items.Clear()
            If _selected IsNot Nothing Then
                Dim first = True
                For Each g In _selected.Items
                    If g.Visibility = ElementVisibility.Collapsed Then Continue For
                    Dim group = TryCast(g, RadRibbonBarGroup)
                    If group IsNot Nothing Then group.Owner = _selected
                    Dim members As IEnumerable(Of RadItem) = If(group IsNot Nothing, CType(group.Items, IEnumerable(Of RadItem)), {g})
                    If Not first Then _groupStrip.Items.Add(New ToolStripSeparator())
                    first = False
                    For Each m In members
                        Dim inner = TryCast(m, RadRibbonBarButtonGroup)
                        Dim shown As IEnumerable(Of RadItem) = If(inner IsNot Nothing, CType(inner.Items, IEnumerable(Of RadItem)), {m})
                        For Each item In shown
                            Dim host = item.HostItem
                            If host Is Nothing OrElse item.Visibility = ElementVisibility.Collapsed Then Continue For
                            _groupStrip.Items.Add(host)
                        Next
                    Next
                Next
            End If
            _groupStrip.ResumeLayout()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            RebuildTabs()
        End Sub
    End Class

End Namespace
