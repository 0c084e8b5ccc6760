' Stand-in for Telerik UI for WinForms (not served by any registry): the element tree.
' Telerik draws every control from a tree of elements; here the tree only keeps what the program
' sets on it (looks), and items that stand for a WinForms part hand Visibility on to it.
Imports System.Drawing

Namespace Telerik.WinControls

    Public Enum ElementVisibility
        Visible = 0
        Hidden = 1
        Collapsed = 2
    End Enum

    ''' <summary>One node of the element tree: looks kept as plain properties, children in a list.</summary>
    Public Class RadElement
        Private ReadOnly _children As New List(Of RadElement)
        Private _visibility As ElementVisibility = ElementVisibility.Visible

        Public Property Name As String = ""
        Public Overridable Property Text As String = ""
        Public Property Tag As Object
        Public Property BackColor As Color = Color.Empty
        Public Property BackColor2 As Color = Color.Empty
        Public Property BackColor3 As Color = Color.Empty
        Public Property BackColor4 As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property Font As Font
        Public Property Enabled As Boolean = True
        Public Property AutoSize As Boolean = True
        Public Property Padding As System.Windows.Forms.Padding
        Public Property Margin As System.Windows.Forms.Padding
        Public Property MinSize As Size
        Public Property MaxSize As Size
        Public Property ToolTipText As String = ""
        Public Property Image As Image
        Public Property Parent As RadElement

        ''' <summary>Raised when Visibility changes, so a WinForms counterpart can follow.</summary>
        Public Event VisibilityChanged As EventHandler

        Public Property Visibility As ElementVisibility
            Get
                Return _visibility
            End Get
            Set(value As ElementVisibility)
                If _visibility <> value Then
                    _visibility = value
                    OnVisibilityChanged()
                End If
            End Set
        End Property

        Protected Overridable Sub OnVisibilityChanged()
            RaiseEvent VisibilityChanged(Me, EventArgs.Empty)
        End Sub

        Public ReadOnly Property Children As IList(Of RadElement)
            Get
                Return _children
            End Get
        End Property

        Public Function GetChildAt(index As Integer) As RadElement
            While _children.Count <= index
                Dim child As New RadElement With {.Parent = Me}
                _children.Add(child)
            End While
            Return _children(index)
        End Function

        Public Sub SetValue(key As Object, value As Object)
            _values(key) = value
        End Sub

        Public Function GetValue(key As Object) As Object
            Dim v As Object = Nothing
            _values.TryGetValue(key, v)
            Return v
        End Function

        Private ReadOnly _values As New Dictionary(Of Object, Object)
    End Class

    ''' <summary>An element a user can click: menu items, command bar items, ribbon items.</summary>
    Public Class RadItem
        Inherits RadElement

        Public Event Click As EventHandler

        ''' <summary>Raises Click as a user's click does.</summary>
        Public Overridable Sub PerformClick()
            OnClick(EventArgs.Empty)
        End Sub

        Protected Overridable Sub OnClick(e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub
    End Class

End Namespace
