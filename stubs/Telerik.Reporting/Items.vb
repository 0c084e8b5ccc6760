' Stands in for Telerik Reporting's report items: the item tree, sections, groups, text boxes, panels and pictures.
Imports System.Collections.ObjectModel
Imports Telerik.Reporting.Drawing

Namespace Telerik.Reporting

    Public Enum DockingStyle
        None = 0
        Top = 1
        Bottom = 2
    End Enum

    ''' <summary>The base of every node in a report's item tree.</summary>
    Public MustInherit Class ReportItemBase
        Implements IDisposable

        Private ReadOnly _items As ItemCollection
        Private ReadOnly _style As New Style()
        Private _parent As ReportItemBase

        Protected Sub New()
            _items = New ItemCollection(Me)
        End Sub

        Public Property Name As String = ""
        Public Property StyleName As String = ""
        Public Property Visible As Boolean = True

        Public ReadOnly Property Items As ItemCollection
            Get
                Return _items
            End Get
        End Property

        Public ReadOnly Property Style As Style
            Get
                Return _style
            End Get
        End Property

        Public ReadOnly Property Parent As ReportItemBase
            Get
                Return _parent
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub

        Protected Overridable Sub Dispose(disposing As Boolean)
            If disposing Then
                For Each child In _items.ToList()
                    child.Dispose()
                Next
            End If
        End Sub

        ''' <summary>The child items; adding an item makes this item its parent.</summary>
        Public Class ItemCollection
            Inherits Collection(Of ReportItemBase)

            Private ReadOnly _owner As ReportItemBase

            Friend Sub New(owner As ReportItemBase)
                _owner = owner
            End Sub

            Public Sub AddRange(items As IEnumerable(Of ReportItemBase))
                For Each child In items
                    Add(child)
                Next
            End Sub

            Protected Overrides Sub InsertItem(index As Integer, child As ReportItemBase)
                If child Is Nothing Then Throw New ArgumentNullException(NameOf(child))
                If child._parent IsNot Nothing AndAlso child._parent IsNot _owner Then child._parent.Items.Remove(child)
                If child._parent Is _owner AndAlso Contains(child) Then Return
                MyBase.InsertItem(index, child)
                child._parent = _owner
            End Sub

            Protected Overrides Sub SetItem(index As Integer, child As ReportItemBase)
                Me(index)._parent = Nothing
                MyBase.SetItem(index, child)
                child._parent = _owner
            End Sub

            Protected Overrides Sub RemoveItem(index As Integer)
                Me(index)._parent = Nothing
                MyBase.RemoveItem(index)
            End Sub

            Protected Overrides Sub ClearItems()
                For Each child In Me
                    child._parent = Nothing
                Next
                MyBase.ClearItems()
            End Sub
        End Class
    End Class

    ''' <summary>An item with a place and a size inside its container.</summary>
    Public MustInherit Class ReportItem
        Inherits ReportItemBase

        Public Property Location As PointU
        Public Property Size As SizeU
        Public Property Docking As DockingStyle = DockingStyle.None
    End Class

    ''' <summary>An item showing text; a value beginning with "=" is an expression.</summary>
    Public MustInherit Class TextItemBase
        Inherits ReportItem

        Public Property Value As String = ""
        Public Property CanGrow As Boolean = True
        Public Property CanShrink As Boolean = False
        Public Property Multiline As Boolean = True
    End Class

    Public Class TextBox
        Inherits TextItemBase

        Public Property Format As String = ""
    End Class

    ''' <summary>Text given as simple HTML; the renderer keeps its text and its line breaks.</summary>
    Public Class HtmlTextBox
        Inherits TextItemBase
    End Class

    Public Class Panel
        Inherits ReportItem
    End Class

    ''' <summary>An image: an Image, the bytes or the path of an image file, or an expression.</summary>
    Public Class PictureBox
        Inherits ReportItem

        Public Property Value As Object
        Public Property MimeType As String = ""
        Public Property Sizing As ImageSizeMode = ImageSizeMode.ScaleProportional
        Public Property ImageAlignment As ImageAlignment = ImageAlignment.Default
    End Class

    ''' <summary>A horizontal band of the report.</summary>
    Public MustInherit Class SectionBase
        Inherits ReportItemBase

        Public Property Height As Unit = Unit.Cm(1)
    End Class

    Public Class PageHeaderSection
        Inherits SectionBase
    End Class

    Public Class PageFooterSection
        Inherits SectionBase
    End Class

    Public Class DetailSection
        Inherits SectionBase
    End Class

    Public Class GroupHeaderSection
        Inherits SectionBase

        Public Property PrintOnEveryPage As Boolean
    End Class

    Public Class GroupFooterSection
        Inherits SectionBase
    End Class

    ''' <summary>A group of the report's rows, with a header before and a footer after them.</summary>
    Public Class Group
        Public Property Name As String = ""
        Public Property GroupHeader As GroupHeaderSection
        Public Property GroupFooter As GroupFooterSection
    End Class

    Public Class GroupCollection
        Inherits Collection(Of Group)

        Public Sub AddRange(groups As IEnumerable(Of Group))
            For Each g In groups
                Add(g)
            Next
        End Sub
    End Class

End Namespace
