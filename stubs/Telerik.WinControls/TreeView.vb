' Stand-in for Telerik UI for WinForms (not served by any registry): the tree view.
' RadTreeView is a WinForms TreeView. Its RadTreeNodes are the model; each visible node shows
' through a WinForms TreeNode. A node that comes into view is offered to NodeFormatting, and a
' change of the selection (by click or by code) raises SelectedNodeChanged with the RadTreeNode.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Telerik.WinControls.UI

    Public Enum TreeLineStyle
        Solid = 0
        Dash = 1
        Dot = 2
        DashDot = 3
        DashDotDot = 4
    End Enum

    Public Enum RadTreeViewAction
        Unknown = 0
        ByKeyboard = 1
        ByMouse = 2
        Collapse = 3
        Expand = 4
    End Enum

    Public Class RadTreeViewEventArgs
        Inherits EventArgs

        Public Sub New(node As RadTreeNode)
            Me.New(node, RadTreeViewAction.Unknown)
        End Sub

        Public Sub New(node As RadTreeNode, action As RadTreeViewAction)
            Me.Node = node
            Me.Action = action
        End Sub

        Public ReadOnly Property Node As RadTreeNode
        Public ReadOnly Property Action As RadTreeViewAction
    End Class

    Public Delegate Sub RadTreeViewEventHandler(sender As Object, e As RadTreeViewEventArgs)

    Public Class RadTreeViewCancelEventArgs
        Inherits CancelEventArgs

        Public Sub New(node As RadTreeNode)
            Me.Node = node
        End Sub

        Public ReadOnly Property Node As RadTreeNode
    End Class

    Public Delegate Sub RadTreeViewCancelEventHandler(sender As Object, e As RadTreeViewCancelEventArgs)

    ''' <summary>The content part of a node's element: what a formatting handler styles.</summary>
    Public Class TreeNodeContentElement
        Inherits VisualElement
    End Class

    ''' <summary>The element that shows a node.</summary>
    Public Class TreeNodeElement
        Inherits VisualElement

        Public Sub New(node As RadTreeNode)
            Data = node
            ContentElement = AddChild(New TreeNodeContentElement())
        End Sub

        Public ReadOnly Property Data As RadTreeNode
        Public ReadOnly Property ContentElement As TreeNodeContentElement
    End Class

    Public Class TreeNodeFormattingEventArgs
        Inherits EventArgs

        Public Sub New(nodeElement As TreeNodeElement)
            Me.NodeElement = nodeElement
        End Sub

        Public ReadOnly Property NodeElement As TreeNodeElement

        Public ReadOnly Property Node As RadTreeNode
            Get
                Return NodeElement.Data
            End Get
        End Property
    End Class

    Public Delegate Sub TreeNodeFormattingEventHandler(sender As Object, e As TreeNodeFormattingEventArgs)

    ''' <summary>The nodes under a tree or a node.</summary>
    Public Class RadTreeNodeCollection
        Inherits System.Collections.ObjectModel.Collection(Of RadTreeNode)

        Private ReadOnly _ownerNode As RadTreeNode
        Private ReadOnly _ownerTree As RadTreeView

        Friend Sub New(ownerNode As RadTreeNode)
            _ownerNode = ownerNode
        End Sub

        Friend Sub New(ownerTree As RadTreeView)
            _ownerTree = ownerTree
        End Sub

        Public Overloads Function Add(text As String) As RadTreeNode
            Dim n As New RadTreeNode(text)
            Add(n)
            Return n
        End Function

        Public Overloads Function Add(key As String, text As String) As RadTreeNode
            Dim n As New RadTreeNode(text) With {.Name = key}
            Add(n)
            Return n
        End Function

        Public Sub AddRange(ParamArray nodes As RadTreeNode())
            For Each n In nodes
                Add(n)
            Next
        End Sub

        Public Overloads Sub Insert(index As Integer, text As String)
            Insert(index, New RadTreeNode(text))
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As RadTreeNode
            Get
                Return Me.FirstOrDefault(Function(n) n.Name = name)
            End Get
        End Property

        Public Function ContainsKey(name As String) As Boolean
            Return Me.Any(Function(n) n.Name = name)
        End Function

        Friend ReadOnly Property Tree As RadTreeView
            Get
                If _ownerTree IsNot Nothing Then Return _ownerTree
                Return If(_ownerNode Is Nothing, Nothing, _ownerNode.TreeView)
            End Get
        End Property

        ''' <summary>The WinForms nodes the visible members show in.</summary>
        Friend ReadOnly Property ViewNodes As TreeNodeCollection
            Get
                If _ownerTree IsNot Nothing Then Return _ownerTree.BaseNodes
                Return If(_ownerNode Is Nothing, Nothing, _ownerNode.View.Nodes)
            End Get
        End Property

        Friend ReadOnly Property OwnerNode As RadTreeNode
            Get
                Return _ownerNode
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As RadTreeNode)
            If item.Collection IsNot Nothing Then item.Collection.Remove(item)
            MyBase.InsertItem(index, item)
            item.Collection = Me
            item.ShowInParent()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim item = Me(index)
            item.HideFromParent()
            item.Collection = Nothing
            MyBase.RemoveItem(index)
        End Sub

        Protected Overrides Sub ClearItems()
            For Each n In Me.ToList()
                n.HideFromParent()
                n.Collection = Nothing
            Next
            MyBase.ClearItems()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As RadTreeNode)
            RemoveItem(index)
            InsertItem(index, item)
        End Sub
    End Class

    ''' <summary>A node of a RadTreeView; hidden nodes keep their place but are not shown.</summary>
    Public Class RadTreeNode
        Private ReadOnly _nodes As RadTreeNodeCollection
        Private ReadOnly _view As New TreeNode()
        Private _visible As Boolean = True
        Private _expanded As Boolean
        Private _text As String = ""
        Private _name As String = ""

        Public Sub New()
            _nodes = New RadTreeNodeCollection(Me)
            _view.Tag = Me
        End Sub

        ''' <summary>A node with this text; its Name starts as the same text.</summary>
        Public Sub New(text As String)
            Me.New()
            Me.Text = text
            Me.Name = text
        End Sub

        Public Sub New(text As String, expanded As Boolean)
            Me.New(text)
            Me.Expanded = expanded
        End Sub

        Public Sub New(text As String, image As Image)
            Me.New(text)
            Me.Image = image
        End Sub

        Friend Property Collection As RadTreeNodeCollection

        ''' <summary>The WinForms node that shows this node.</summary>
        Friend ReadOnly Property View As TreeNode
            Get
                Return _view
            End Get
        End Property

        Public ReadOnly Property Nodes As RadTreeNodeCollection
            Get
                Return _nodes
            End Get
        End Property

        Public ReadOnly Property Parent As RadTreeNode
            Get
                Return If(Collection Is Nothing, Nothing, Collection.OwnerNode)
            End Get
        End Property

        Public ReadOnly Property TreeView As RadTreeView
            Get
                Return If(Collection Is Nothing, Nothing, Collection.Tree)
            End Get
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return If(Collection Is Nothing, -1, Collection.IndexOf(Me))
            End Get
        End Property

        Public ReadOnly Property Level As Integer
            Get
                Return If(Parent Is Nothing, 0, Parent.Level + 1)
            End Get
        End Property

        Public ReadOnly Property FullPath As String
            Get
                Return If(Parent Is Nothing, Text, Parent.FullPath & "\" & Text)
            End Get
        End Property

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                _view.Text = _text
            End Set
        End Property

        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = If(value, "")
                _view.Name = _name
            End Set
        End Property

        Public Property Tag As Object
        Public Property Value As Object
        Public Property ToolTipText As String
            Get
                Return _view.ToolTipText
            End Get
            Set(value As String)
                _view.ToolTipText = value
            End Set
        End Property

        Public Property Font As Font
            Get
                Return _view.NodeFont
            End Get
            Set(value As Font)
                _view.NodeFont = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _view.ForeColor
            End Get
            Set(value As Color)
                _view.ForeColor = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _view.BackColor
            End Get
            Set(value As Color)
                _view.BackColor = value
            End Set
        End Property

        ''' <summary>
        ''' This is only stored. The WinForms node gets no image, since that would need an image
        ''' list, so no node shows a picture here, whereas Telerik draws the image beside the node's
        ''' text.
        ''' </summary>
        Public Property Image As Image

        Public Property Checked As Boolean
            Get
                Return _view.Checked
            End Get
            Set(value As Boolean)
                _view.Checked = value
            End Set
        End Property

        ''' <summary>
        ''' This is only stored, so a node with Enabled False still looks and acts like any other
        ''' here, whereas Telerik shows it greyed out.
        ''' </summary>
        Public Property Enabled As Boolean = True

        ''' <summary>A hidden node is taken out of the WinForms tree and put back in its place when shown.</summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                If _visible = value Then Return
                _visible = value
                If value Then ShowInParent() Else HideFromParent()
            End Set
        End Property

        Public Property Expanded As Boolean
            Get
                Return _expanded
            End Get
            Set(value As Boolean)
                _expanded = value
                If value Then
                    _view.Expand()
                Else
                    _view.Collapse()
                End If
                If value AndAlso TreeView IsNot Nothing Then TreeView.FormatChildren(Me)
            End Set
        End Property

        Public Property Selected As Boolean
            Get
                Return TreeView IsNot Nothing AndAlso TreeView.SelectedNode Is Me
            End Get
            Set(value As Boolean)
                Dim tree = TreeView
                If tree Is Nothing Then Return
                If value Then
                    tree.SelectedNode = Me
                ElseIf tree.SelectedNode Is Me Then
                    tree.SelectedNode = Nothing
                End If
            End Set
        End Property

        Public Sub Expand()
            Expanded = True
        End Sub

        Public Sub Collapse()
            Expanded = False
        End Sub

        Public Sub ExpandAll()
            Expanded = True
            For Each n In _nodes
                n.ExpandAll()
            Next
        End Sub

        Public Sub Remove()
            If Collection IsNot Nothing Then Collection.Remove(Me)
        End Sub

        ''' <summary>Puts the WinForms node into the parent's WinForms nodes, after the visible siblings before it.</summary>
        Friend Sub ShowInParent()
            If Collection Is Nothing OrElse Not _visible Then Return
            Dim target = Collection.ViewNodes
            If target Is Nothing OrElse target.Contains(_view) Then Return
            Dim before = 0
            For i = 0 To Collection.IndexOf(Me) - 1
                If target.Contains(Collection(i).View) Then before += 1
            Next
            Dim tree = TreeView
            If tree IsNot Nothing Then
                tree.Quietly(Sub() target.Insert(before, _view))
            Else
                target.Insert(before, _view)
            End If
            If _expanded Then _view.Expand()
            If tree IsNot Nothing AndAlso tree.IsDisplayed(Me) Then tree.FormatNode(Me)
        End Sub

        Friend Sub HideFromParent()
            If _view.TreeView Is Nothing AndAlso _view.Parent Is Nothing Then Return
            Dim tree = TryCast(_view.TreeView, RadTreeView)
            If tree IsNot Nothing Then
                tree.Quietly(Sub() _view.Remove())
            Else
                _view.Remove()
            End If
        End Sub

        Public Overrides Function ToString() As String
            Return _text
        End Function
    End Class

    ''' <summary>The element of a tree view; what the designer sets on it goes to the tree.</summary>
    Public Class RadTreeViewElement
        Inherits VisualElement

        Private ReadOnly _tree As RadTreeView

        Public Sub New(tree As RadTreeView)
            _tree = tree
            OwnerControl = tree
        End Sub

        Public Property ItemHeight As Integer
            Get
                Return _tree.ItemHeight
            End Get
            Set(value As Integer)
                _tree.ItemHeight = value
            End Set
        End Property

        Public Property LineColor As Color
            Get
                Return _tree.LineColor
            End Get
            Set(value As Color)
                _tree.LineColor = value
            End Set
        End Property

        Public Property LineStyle As TreeLineStyle
            Get
                Return _tree.LineStyle
            End Get
            Set(value As TreeLineStyle)
                _tree.LineStyle = value
            End Set
        End Property

        Public Property NodeSpacing As Integer
            Get
                Return _tree.SpacingBetweenNodes
            End Get
            Set(value As Integer)
                _tree.SpacingBetweenNodes = value
            End Set
        End Property

        Public Property ShowLines As Boolean
            Get
                Return _tree.ShowLines
            End Get
            Set(value As Boolean)
                _tree.ShowLines = value
            End Set
        End Property
    End Class

    ''' <summary>Telerik's tree view: a WinForms TreeView over RadTreeNodes.</summary>
    Public Class RadTreeView
        Inherits System.Windows.Forms.TreeView
        Implements ISupportInitialize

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

        Private ReadOnly _nodes As RadTreeNodeCollection
        Private ReadOnly _root As RootRadElement
        Private ReadOnly _element As RadTreeViewElement
        Private _selected As RadTreeNode
        Private _formatting As Boolean
        Private _quiet As Boolean
        Private _focusing As Boolean

        Public Event SelectedNodeChanged As RadTreeViewEventHandler
        Public Event SelectedNodeChanging As RadTreeViewCancelEventHandler
        Public Event NodeFormatting As TreeNodeFormattingEventHandler
        Public Event NodeExpandedChanged As RadTreeViewEventHandler
        Public Shadows Event NodeMouseClick As RadTreeViewEventHandler

        Public Sub New()
            _nodes = New RadTreeNodeCollection(Me)
            _element = New RadTreeViewElement(Me)
            _root = RadControlSupport.MakeRoot(Me, _element)
            HideSelection = False
        End Sub

        ''' <summary>
        ''' ThemeName, LineStyle, SpacingBetweenNodes, AllowEdit and ShowExpandCollapse are only
        ''' stored and change nothing on screen, so the WinForms lines keep their own style and
        ''' labels do not become editable through AllowEdit, whereas Telerik applies each of them.
        ''' </summary>
        Public Property ThemeName As String = ""
        Public Property LineStyle As TreeLineStyle = TreeLineStyle.Solid
        Public Property SpacingBetweenNodes As Integer
        Public Property AllowEdit As Boolean
        Public Property ShowExpandCollapse As Boolean = True

        Public Shadows ReadOnly Property Nodes As RadTreeNodeCollection
            Get
                Return _nodes
            End Get
        End Property

        Friend ReadOnly Property BaseNodes As TreeNodeCollection
            Get
                Return MyBase.Nodes
            End Get
        End Property

        Public ReadOnly Property TreeViewElement As RadTreeViewElement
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

        ''' <summary>The selected node; selecting one raises SelectedNodeChanged.</summary>
        Public Shadows Property SelectedNode As RadTreeNode
            Get
                Return _selected
            End Get
            Set(value As RadTreeNode)
                If value IsNot Nothing AndAlso value.View.TreeView Is Me Then
                    MyBase.SelectedNode = value.View
                    If _selected Is value Then Return
                End If
                If _selected Is value Then Return
                If value Is Nothing Then
                    _selected = Nothing
                    MyBase.SelectedNode = Nothing
                    Return
                End If
                If Not AllowChange(value) Then Return
                _selected = value
                If value.View.TreeView IsNot Me Then MyBase.SelectedNode = Nothing
                RaiseEvent SelectedNodeChanged(Me, New RadTreeViewEventArgs(value))
            End Set
        End Property

        Private Function AllowChange(node As RadTreeNode) As Boolean
            Dim args As New RadTreeViewCancelEventArgs(node)
            RaiseEvent SelectedNodeChanging(Me, args)
            Return Not args.Cancel
        End Function

        ''' <summary>Runs a change of the WinForms nodes without letting WinForms move the selection.</summary>
        Friend Sub Quietly(change As Action)
            Dim was = _quiet
            _quiet = True
            Try
                change()
                If _selected Is Nothing OrElse _selected.View.TreeView IsNot Me Then
                    If MyBase.SelectedNode IsNot Nothing Then MyBase.SelectedNode = Nothing
                End If
            Finally
                _quiet = was
            End Try
            Invalidate()
        End Sub

        ''' <summary>Getting the focus selects nothing by itself (WinForms would pick the top node).</summary>
        Protected Overrides Sub OnGotFocus(e As EventArgs)
            _focusing = True
            Try
                MyBase.OnGotFocus(e)
            Finally
                _focusing = False
            End Try
        End Sub

        Protected Overrides Sub OnBeforeSelect(e As TreeViewCancelEventArgs)
            If _quiet OrElse (_focusing AndAlso _selected Is Nothing) Then
                e.Cancel = True
                Return
            End If
            MyBase.OnBeforeSelect(e)
            Dim node = TryCast(If(e.Node Is Nothing, Nothing, e.Node.Tag), RadTreeNode)
            If node IsNot _selected AndAlso Not AllowChange(node) Then e.Cancel = True
        End Sub

        Protected Overrides Sub OnAfterSelect(e As TreeViewEventArgs)
            MyBase.OnAfterSelect(e)
            If _quiet Then Return
            Dim node = TryCast(If(e.Node Is Nothing, Nothing, e.Node.Tag), RadTreeNode)
            If node Is Nothing OrElse node Is _selected Then Return
            _selected = node
            Dim action = RadTreeViewAction.Unknown
            If e.Action = TreeViewAction.ByMouse Then action = RadTreeViewAction.ByMouse
            If e.Action = TreeViewAction.ByKeyboard Then action = RadTreeViewAction.ByKeyboard
            RaiseEvent SelectedNodeChanged(Me, New RadTreeViewEventArgs(node, action))
        End Sub

        Protected Overrides Sub OnNodeMouseClick(e As TreeNodeMouseClickEventArgs)
            MyBase.OnNodeMouseClick(e)
            Dim node = TryCast(e.Node.Tag, RadTreeNode)
            If node IsNot Nothing Then RaiseEvent NodeMouseClick(Me, New RadTreeViewEventArgs(node, RadTreeViewAction.ByMouse))
        End Sub

        Protected Overrides Sub OnAfterExpand(e As TreeViewEventArgs)
            MyBase.OnAfterExpand(e)
            Dim node = TryCast(e.Node.Tag, RadTreeNode)
            If node Is Nothing Then Return
            If Not node.Expanded Then
                node.Expanded = True
                RaiseEvent NodeExpandedChanged(Me, New RadTreeViewEventArgs(node, RadTreeViewAction.Expand))
            End If
        End Sub

        Protected Overrides Sub OnAfterCollapse(e As TreeViewEventArgs)
            MyBase.OnAfterCollapse(e)
            Dim node = TryCast(e.Node.Tag, RadTreeNode)
            If node Is Nothing Then Return
            If node.Expanded Then
                node.Expanded = False
                RaiseEvent NodeExpandedChanged(Me, New RadTreeViewEventArgs(node, RadTreeViewAction.Collapse))
            End If
        End Sub

        ''' <summary>A node is in view when it is shown and every parent is expanded.</summary>
        Friend Function IsDisplayed(node As RadTreeNode) As Boolean
            Dim p = node
            While p IsNot Nothing
                If Not p.Visible Then Return False
                If p IsNot node AndAlso Not p.Expanded Then Return False
                p = p.Parent
            End While
            Return True
        End Function

        ''' <summary>Offers a node coming into view to NodeFormatting and shows what the handler set.</summary>
        Friend Sub FormatNode(node As RadTreeNode)
            If _formatting Then Return
            _formatting = True
            Try
                ' Each call uses a new element, and only the content element's Font, ForeColor and
                ' BackColor reach the WinForms node. Other settings a handler makes are dropped,
                ' and a colour or font it leaves unset keeps whatever the node had before. The
                ' event fires only when a node comes into view or RefreshNodes runs, whereas
                ' Telerik reuses node elements and formats them again whenever they are updated.
                Dim element As New TreeNodeElement(node)
                RaiseEvent NodeFormatting(Me, New TreeNodeFormattingEventArgs(element))
                Dim content = element.ContentElement
                If content.Font IsNot Nothing Then node.View.NodeFont = content.Font
                If Not content.ForeColor.IsEmpty Then node.View.ForeColor = content.ForeColor
                If Not content.BackColor.IsEmpty Then node.View.BackColor = content.BackColor
            Finally
                _formatting = False
            End Try
        End Sub

        ''' <summary>Formats the children of an expanded node.</summary>
        Friend Sub FormatChildren(node As RadTreeNode)
            If Not IsDisplayed(node) Then Return
            For Each child In node.Nodes.ToList()
                If child.Visible Then FormatNode(child)
            Next
        End Sub

        ''' <summary>Formats every node in view again.</summary>
        Public Sub RefreshNodes()
            For Each n In _nodes.ToList()
                RefreshNode(n)
            Next
        End Sub

        Private Sub RefreshNode(n As RadTreeNode)
            If Not IsDisplayed(n) Then Return
            FormatNode(n)
            For Each c In n.Nodes.ToList()
                RefreshNode(c)
            Next
        End Sub

        Public Shadows Sub ExpandAll()
            For Each n In _nodes
                n.ExpandAll()
            Next
        End Sub

        Public Shadows Sub CollapseAll()
            MyBase.CollapseAll()
        End Sub

        Public Function Find(text As String) As RadTreeNode
            Return FindIn(_nodes, text)
        End Function

        Private Shared Function FindIn(list As RadTreeNodeCollection, text As String) As RadTreeNode
            For Each n In list
                If n.Text = text Then Return n
                Dim found = FindIn(n.Nodes, text)
                If found IsNot Nothing Then Return found
            Next
            Return Nothing
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
