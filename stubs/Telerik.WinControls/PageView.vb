' Stand-in for Telerik UI for WinForms (not served by any registry): page view and split container.
' RadPageView is a WinForms TabControl of RadPageViewPages; RadSplitContainer lays out its
' SplitPanels side by side (or one above the other) with splitters between them.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Telerik.WinControls.UI

    ''' <summary>
    ''' Maps Telerik's page view and split container onto plain WinForms controls. RadPageView is a
    ''' TabControl whose Pages collection passes its calls to TabPages, enumerating only the
    ''' RadPageViewPages among them. Its strip element translates StripAlignment to and from the tab
    ''' alignment. Changing the selected tab raises SelectedPageChanged, and adding a
    ''' RadPageViewPage as a control raises PageAdded. RadSplitContainer keeps its SplitPanels in
    ''' the order they were added. It rebuilds their docking and splitters in ArrangePanels whenever
    ''' a panel is added or removed, the orientation changes or EndInit runs, and a flag keeps a
    ''' rebuild from starting while one is running.
    ''' </summary>
    <Flags>
    Public Enum StripViewButtons
        None = 0
        LeftScroll = 1
        RightScroll = 2
        Scroll = 3
        Close = 4
        ItemList = 8
        Auto = 16
        VS2005Style = 12
        All = 255
    End Enum

    Public Enum StripViewItemFitMode
        None = 0
        Shrink = 1
        Fill = 2
        ShrinkAndFill = 3
        MultiLine = 4
    End Enum

    Public Enum StripViewItemAlignment
        Near = 0
        Center = 1
        Far = 2
    End Enum

    Public Enum PageViewMode
        Strip = 0
        Stack = 1
        Outlook = 2
        ExplorerBar = 3
        Backstage = 4
        NavigationView = 5
    End Enum

    Public Enum StripViewAlignment
        Top = 0
        Left = 1
        Right = 2
        Bottom = 3
    End Enum

    ''' <summary>The tab strip of a page view.</summary>
    Public Class RadPageViewStripElement
        Inherits VisualElement

        Private ReadOnly _view As TabControl

        Public Sub New(view As TabControl)
            _view = view
            OwnerControl = view
        End Sub

        ''' <summary>
        ''' StripButtons, ItemFitMode, ItemAlignment, ItemSpacing and ShowItemCloseButton are only
        ''' stored in this stub; the TabControl underneath never reads them, while Telerik's strip
        ''' element uses them for its scroll, close and list buttons and for laying out the tabs.
        ''' </summary>
        Public Property StripButtons As StripViewButtons = StripViewButtons.Auto
        Public Property ItemFitMode As StripViewItemFitMode
        Public Property ItemAlignment As StripViewItemAlignment
        Public Property ItemSpacing As Integer
        Public Property ShowItemCloseButton As Boolean

        Public Property StripAlignment As StripViewAlignment
            Get
                Select Case _view.Alignment
                    Case TabAlignment.Left : Return StripViewAlignment.Left
                    Case TabAlignment.Right : Return StripViewAlignment.Right
                    Case TabAlignment.Bottom : Return StripViewAlignment.Bottom
                    Case Else : Return StripViewAlignment.Top
                End Select
            End Get
            Set(value As StripViewAlignment)
                Select Case value
                    Case StripViewAlignment.Left : _view.Alignment = TabAlignment.Left
                    Case StripViewAlignment.Right : _view.Alignment = TabAlignment.Right
                    Case StripViewAlignment.Bottom : _view.Alignment = TabAlignment.Bottom
                    Case Else : _view.Alignment = TabAlignment.Top
                End Select
            End Set
        End Property
    End Class

    ''' <summary>A page of a RadPageView: a WinForms TabPage.</summary>
    Public Class RadPageViewPage
        Inherits TabPage

        Public Sub New()
            UseVisualStyleBackColor = False
        End Sub

        Public Sub New(text As String)
            Me.New()
            Me.Text = text
        End Sub

        ''' <summary>The size of the page's tab.</summary>
        Public Property ItemSize As SizeF
        Public Property Title As String = ""
        Public Property Description As String = ""
        Public Property Image As Image

        Public ReadOnly Property Owner As RadPageView
            Get
                Return TryCast(Parent, RadPageView)
            End Get
        End Property
    End Class

    ''' <summary>The pages of a page view.</summary>
    Public Class RadPageViewPageCollection
        Implements IEnumerable(Of RadPageViewPage)

        Private ReadOnly _view As RadPageView

        Friend Sub New(view As RadPageView)
            _view = view
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As RadPageViewPage
            Get
                Return DirectCast(_view.TabPages(index), RadPageViewPage)
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As RadPageViewPage
            Get
                Return TryCast(_view.TabPages(name), RadPageViewPage)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _view.TabPages.Count
            End Get
        End Property

        Public Sub Add(page As RadPageViewPage)
            _view.TabPages.Add(page)
        End Sub

        Public Sub Insert(index As Integer, page As RadPageViewPage)
            _view.TabPages.Insert(index, page)
        End Sub

        Public Sub Remove(page As RadPageViewPage)
            _view.TabPages.Remove(page)
        End Sub

        Public Sub Clear()
            _view.TabPages.Clear()
        End Sub

        Public Function IndexOf(page As RadPageViewPage) As Integer
            Return _view.TabPages.IndexOf(page)
        End Function

        Public Function GetEnumerator() As IEnumerator(Of RadPageViewPage) Implements IEnumerable(Of RadPageViewPage).GetEnumerator
            Return _view.TabPages.OfType(Of RadPageViewPage)().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class RadPageViewEventArgs
        Inherits EventArgs

        Public Sub New(page As RadPageViewPage)
            Me.Page = page
        End Sub

        Public ReadOnly Property Page As RadPageViewPage
    End Class

    ''' <summary>Telerik's page view: a WinForms TabControl of RadPageViewPages.</summary>
    Public Class RadPageView
        Inherits TabControl
        Implements ISupportInitialize

        Private ReadOnly _pages As RadPageViewPageCollection
        Private ReadOnly _root As RootRadElement
        Private ReadOnly _element As RadPageViewStripElement

        Public Event SelectedPageChanged As EventHandler
        Public Event PageAdded As EventHandler(Of RadPageViewEventArgs)

        Public Sub New()
            _pages = New RadPageViewPageCollection(Me)
            _element = New RadPageViewStripElement(Me)
            _root = RadControlSupport.MakeRoot(Me, _element)
        End Sub

        Public Property ThemeName As String = ""
        ''' <summary>
        ''' ViewMode is only stored here and the control always shows a tab strip; in Telerik,
        ''' setting it switches the page view to the stack, outlook, explorer bar or other view.
        ''' </summary>
        Public Property ViewMode As PageViewMode = PageViewMode.Strip
        Public Property DefaultPage As RadPageViewPage

        Public ReadOnly Property Pages As RadPageViewPageCollection
            Get
                Return _pages
            End Get
        End Property

        Public ReadOnly Property ViewElement As RadPageViewStripElement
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

        Public Property SelectedPage As RadPageViewPage
            Get
                Return TryCast(SelectedTab, RadPageViewPage)
            End Get
            Set(value As RadPageViewPage)
                If value IsNot Nothing Then SelectedTab = value
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent SelectedPageChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            Dim page = TryCast(e.Control, RadPageViewPage)
            If page IsNot Nothing Then RaiseEvent PageAdded(Me, New RadPageViewEventArgs(page))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>One panel of a RadSplitContainer.</summary>
    Public Class SplitPanel
        Inherits Panel
        Implements ISupportInitialize

        Public Property ThemeName As String = ""
        ''' <summary>
        ''' Collapsed and SizeInfo are kept but ArrangePanels never reads them, so a collapsed panel
        ''' still gets its share of the space; in Telerik, collapsing hides the panel, and SizeInfo
        ''' governs the panel's size.
        ''' </summary>
        Public Property Collapsed As Boolean
        Public Property SizeInfo As New SplitPanelSizeInfo()

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SplitPanelSizeInfo
        Public Property AbsoluteSize As Size
        Public Property SizeMode As Integer
        Public Property SplitterCorrection As Size
        Public Property AutoSizeScale As SizeF
    End Class

    ''' <summary>Telerik's split container: its SplitPanels side by side with splitters between them.</summary>
    Public Class RadSplitContainer
        Inherits Panel
        Implements ISupportInitialize

        Private _orientation As Orientation = Orientation.Vertical
        Private _layingOut As Boolean

        Public Property ThemeName As String = ""
        Public Property SplitterWidth As Integer = 4

        ''' <summary>Vertical: panels side by side; horizontal: one above the other.</summary>
        Public Property Orientation As Orientation
            Get
                Return _orientation
            End Get
            Set(value As Orientation)
                _orientation = value
                ArrangePanels()
            End Set
        End Property

        Private ReadOnly _order As New List(Of SplitPanel)

        ''' <summary>The panels in the order they were added.</summary>
        Public ReadOnly Property SplitPanels As IList(Of SplitPanel)
            Get
                Return _order.ToList()
            End Get
        End Property

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            Dim p = TryCast(e.Control, SplitPanel)
            If p IsNot Nothing AndAlso Not _order.Contains(p) Then
                _order.Add(p)
                ArrangePanels()
            End If
        End Sub

        Protected Overrides Sub OnControlRemoved(e As ControlEventArgs)
            MyBase.OnControlRemoved(e)
            Dim p = TryCast(e.Control, SplitPanel)
            If p IsNot Nothing AndAlso _order.Remove(p) Then ArrangePanels()
        End Sub

        ''' <summary>Docks the panels in order, a splitter after each but the last, which fills the rest.
        ''' WinForms docks from the back of the control list, so each later part is brought to the front.</summary>
        Private Sub ArrangePanels()
            If _layingOut Then Return
            _layingOut = True
            SuspendLayout()
            Try
                For Each old In Controls.OfType(Of Splitter)().ToList()
                    Controls.Remove(old)
                    old.Dispose()
                Next
                Dim edge = If(_orientation = Orientation.Vertical, DockStyle.Left, DockStyle.Top)
                Dim share = Math.Max(1, If(_orientation = Orientation.Vertical, Width, Height) \ Math.Max(1, _order.Count))
                For i = 0 To _order.Count - 1
                    Dim p = _order(i)
                    If i = _order.Count - 1 Then
                        p.Dock = DockStyle.Fill
                        p.BringToFront()
                    Else
                        p.Dock = edge
                        If _orientation = Orientation.Vertical Then p.Width = share Else p.Height = share
                        p.BringToFront()
                        Dim splitter As New Splitter() With {.Dock = edge}
                        If _orientation = Orientation.Vertical Then splitter.Width = SplitterWidth Else splitter.Height = SplitterWidth
                        Controls.Add(splitter)
                        splitter.BringToFront()
                    End If
                Next
            Finally
                ResumeLayout()
                _layingOut = False
            End Try
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ArrangePanels()
        End Sub
    End Class

End Namespace
