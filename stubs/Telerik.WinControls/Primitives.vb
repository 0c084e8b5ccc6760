' Stand-in for Telerik UI for WinForms (not served by any registry): the painting primitives.
' Fill, border, text and image parts of an element; they keep what is set on them.
Imports System.Drawing

Namespace Telerik.WinControls.Primitives

    ''' <summary>
    ''' Declares the border box styles and the fill, border, text and image primitives as bare
    ''' visual elements. Only BorderPrimitive adds properties, and each is stored through GetProp
    ''' and SetProp under its own name. Their defaults are a width of 1, SingleBorder, or an empty
    ''' colour.
    ''' </summary>
    Public Enum BorderBoxStyle
        SingleBorder = 0
        FourBorders = 1
        OuterInnerBorders = 2
    End Enum

    ''' <summary>The background of an element.</summary>
    Public Class FillPrimitive
        Inherits VisualElement
    End Class

    ''' <summary>The border of an element, one width and colour per side if wanted.</summary>
    Public Class BorderPrimitive
        Inherits VisualElement

        Public Property Width As Single
            Get
                Return GetProp("Width", 1.0F)
            End Get
            Set(value As Single)
                SetProp("Width", value)
            End Set
        End Property

        Public Property LeftWidth As Single
            Get
                Return GetProp("LeftWidth", 1.0F)
            End Get
            Set(value As Single)
                SetProp("LeftWidth", value)
            End Set
        End Property

        Public Property TopWidth As Single
            Get
                Return GetProp("TopWidth", 1.0F)
            End Get
            Set(value As Single)
                SetProp("TopWidth", value)
            End Set
        End Property

        Public Property RightWidth As Single
            Get
                Return GetProp("RightWidth", 1.0F)
            End Get
            Set(value As Single)
                SetProp("RightWidth", value)
            End Set
        End Property

        Public Property BottomWidth As Single
            Get
                Return GetProp("BottomWidth", 1.0F)
            End Get
            Set(value As Single)
                SetProp("BottomWidth", value)
            End Set
        End Property

        Public Property BoxStyle As BorderBoxStyle
            Get
                Return GetProp("BoxStyle", BorderBoxStyle.SingleBorder)
            End Get
            Set(value As BorderBoxStyle)
                SetProp("BoxStyle", value)
            End Set
        End Property

        Public Property LeftColor As Color
            Get
                Return GetProp("LeftColor", Color.Empty)
            End Get
            Set(value As Color)
                SetProp("LeftColor", value)
            End Set
        End Property

        Public Property TopColor As Color
            Get
                Return GetProp("TopColor", Color.Empty)
            End Get
            Set(value As Color)
                SetProp("TopColor", value)
            End Set
        End Property

        Public Property RightColor As Color
            Get
                Return GetProp("RightColor", Color.Empty)
            End Get
            Set(value As Color)
                SetProp("RightColor", value)
            End Set
        End Property

        Public Property BottomColor As Color
            Get
                Return GetProp("BottomColor", Color.Empty)
            End Get
            Set(value As Color)
                SetProp("BottomColor", value)
            End Set
        End Property
    End Class

    ''' <summary>The text part of an element.</summary>
    Public Class TextPrimitive
        Inherits VisualElement
    End Class

    ''' <summary>The image part of an element.</summary>
    Public Class ImagePrimitive
        Inherits VisualElement
    End Class

End Namespace
