' Stands in for Telerik Reporting's Telerik.Reporting.Drawing namespace: units, sizes, styles and style rules.
Imports System.Collections.ObjectModel
Imports System.Globalization

Namespace Telerik.Reporting.Drawing

    ''' <summary>
    ''' Telerik Reporting's UnitType also has millimetre, pixel and pica units, and its Unit offers
    ''' matching factories such as Unit.Mm and Unit.Pixel; this stub has only point, inch,
    ''' centimetre and mixed, with factories for the first three.
    ''' </summary>
    Public Enum UnitType
        Point = 1
        Inch = 2
        Cm = 3
        Mixed = 4
    End Enum

    ''' <summary>A length with its unit; the empty unit (never set) has no type.</summary>
    Public Structure Unit
        Private ReadOnly _value As Double
        Private ReadOnly _type As UnitType

        Public Sub New(value As Double, type As UnitType)
            _value = value
            _type = type
        End Sub

        Public ReadOnly Property Value As Double
            Get
                Return _value
            End Get
        End Property

        Public ReadOnly Property Type As UnitType
            Get
                Return _type
            End Get
        End Property

        Public ReadOnly Property IsEmpty As Boolean
            Get
                Return _type = 0
            End Get
        End Property

        Public Shared Function Cm(value As Double) As Unit
            Return New Unit(value, UnitType.Cm)
        End Function

        Public Shared Function Inch(value As Double) As Unit
            Return New Unit(value, UnitType.Inch)
        End Function

        Public Shared Function Point(value As Double) As Unit
            Return New Unit(value, UnitType.Point)
        End Function

        ''' <summary>The length in typographic points (1/72 inch).</summary>
        Friend Function ToPoints() As Double
            Select Case _type
                Case UnitType.Cm : Return _value * 72.0R / 2.54R
                Case UnitType.Inch : Return _value * 72.0R
                Case UnitType.Point : Return _value
                Case Else : Return 0
            End Select
        End Function

        Public Overrides Function ToString() As String
            If IsEmpty Then Return ""
            Dim suffix = If(_type = UnitType.Cm, "cm", If(_type = UnitType.Inch, "in", "pt"))
            Return _value.ToString(CultureInfo.InvariantCulture) & suffix
        End Function
    End Structure

    Public Structure PointU
        Private ReadOnly _x As Unit
        Private ReadOnly _y As Unit

        Public Sub New(x As Unit, y As Unit)
            _x = x
            _y = y
        End Sub

        Public ReadOnly Property X As Unit
            Get
                Return _x
            End Get
        End Property

        Public ReadOnly Property Y As Unit
            Get
                Return _y
            End Get
        End Property
    End Structure

    Public Structure SizeU
        Private ReadOnly _width As Unit
        Private ReadOnly _height As Unit

        Public Sub New(width As Unit, height As Unit)
            _width = width
            _height = height
        End Sub

        Public ReadOnly Property Width As Unit
            Get
                Return _width
            End Get
        End Property

        Public ReadOnly Property Height As Unit
            Get
                Return _height
            End Get
        End Property
    End Structure

    Public Structure MarginsU
        Private ReadOnly _left, _right, _top, _bottom As Unit

        Public Sub New(left As Unit, right As Unit, top As Unit, bottom As Unit)
            _left = left
            _right = right
            _top = top
            _bottom = bottom
        End Sub

        Public ReadOnly Property Left As Unit
            Get
                Return _left
            End Get
        End Property

        Public ReadOnly Property Right As Unit
            Get
                Return _right
            End Get
        End Property

        Public ReadOnly Property Top As Unit
            Get
                Return _top
            End Get
        End Property

        Public ReadOnly Property Bottom As Unit
            Get
                Return _bottom
            End Get
        End Property
    End Structure

    ''' <summary>
    ''' Telerik Reporting's BorderType also has further line kinds such as Dashed, Dotted and
    ''' Double, but this stub knows only None and Solid.
    ''' </summary>
    Public Enum BorderType
        None = 0
        Solid = 1
    End Enum

    ''' <summary>
    ''' Telerik Reporting's HorizontalAlign also has Justify; this stub has only Left, Center and
    ''' Right.
    ''' </summary>
    Public Enum HorizontalAlign
        Left = 0
        Center = 1
        Right = 2
    End Enum

    Public Enum VerticalAlign
        Top = 0
        Middle = 1
        Bottom = 2
    End Enum

    ''' <summary>
    ''' Telerik Reporting's BackgroundRepeat also has RepeatX, RepeatY and NoRepeat; this stub has
    ''' Repeat alone.
    ''' </summary>
    Public Enum BackgroundRepeat
        Repeat = 0
    End Enum

    ''' <summary>
    ''' Telerik Reporting's ImageSizeMode also has Center and Normal; this stub has only AutoSize,
    ''' ScaleProportional and Stretch.
    ''' </summary>
    Public Enum ImageSizeMode
        AutoSize = 0
        ScaleProportional = 1
        Stretch = 2
    End Enum

    Public Enum ImageAlignment
        [Default] = 0
        Left = 1
    End Enum

    ''' <summary>A value per side with a default that every side not set takes.</summary>
    Public MustInherit Class SideValues(Of T As Structure)
        Friend DefaultValue As T?
        Friend TopValue, BottomValue, LeftValue, RightValue As T?

        Protected MustOverride Function Fallback() As T
        Protected Overridable Function Normalize(value As T) As T?
            Return value
        End Function

        Public Property [Default] As T
            Get
                Return If(DefaultValue, Fallback())
            End Get
            Set(value As T)
                DefaultValue = Normalize(value)
            End Set
        End Property

        Public Property Top As T
            Get
                Return If(TopValue, [Default])
            End Get
            Set(value As T)
                TopValue = Normalize(value)
            End Set
        End Property

        Public Property Bottom As T
            Get
                Return If(BottomValue, [Default])
            End Get
            Set(value As T)
                BottomValue = Normalize(value)
            End Set
        End Property

        Public Property Left As T
            Get
                Return If(LeftValue, [Default])
            End Get
            Set(value As T)
                LeftValue = Normalize(value)
            End Set
        End Property

        Public Property Right As T
            Get
                Return If(RightValue, [Default])
            End Get
            Set(value As T)
                RightValue = Normalize(value)
            End Set
        End Property
    End Class

    Public Class BorderColor
        Inherits SideValues(Of System.Drawing.Color)

        Protected Overrides Function Fallback() As System.Drawing.Color
            Return System.Drawing.Color.Black
        End Function

        Protected Overrides Function Normalize(value As System.Drawing.Color) As System.Drawing.Color?
            If value.IsEmpty Then Return Nothing
            Return value
        End Function
    End Class

    Public Class BorderStyle
        Inherits SideValues(Of BorderType)

        Protected Overrides Function Fallback() As BorderType
            Return BorderType.None
        End Function
    End Class

    Public Class BorderWidth
        Inherits SideValues(Of Unit)

        Protected Overrides Function Fallback() As Unit
            Return Unit.Point(1)
        End Function

        Protected Overrides Function Normalize(value As Unit) As Unit?
            If value.IsEmpty Then Return Nothing
            Return value
        End Function
    End Class

    ''' <summary>Inner spacing of an item; sides not set are empty (zero).</summary>
    Public Class Padding
        Friend TopValue, BottomValue, LeftValue, RightValue As Unit?

        Private Shared Function Norm(value As Unit) As Unit?
            If value.IsEmpty Then Return Nothing
            Return value
        End Function

        Public Property Top As Unit
            Get
                Return If(TopValue, New Unit())
            End Get
            Set(value As Unit)
                TopValue = Norm(value)
            End Set
        End Property

        Public Property Bottom As Unit
            Get
                Return If(BottomValue, New Unit())
            End Get
            Set(value As Unit)
                BottomValue = Norm(value)
            End Set
        End Property

        Public Property Left As Unit
            Get
                Return If(LeftValue, New Unit())
            End Get
            Set(value As Unit)
                LeftValue = Norm(value)
            End Set
        End Property

        Public Property Right As Unit
            Get
                Return If(RightValue, New Unit())
            End Get
            Set(value As Unit)
                RightValue = Norm(value)
            End Set
        End Property
    End Class

    ''' <summary>The font of an item; what is not set is taken from the style rules and the containers.</summary>
    Public Class Font
        Friend NameValue As String
        Friend SizeValue As Unit?
        Friend BoldValue, ItalicValue, UnderlineValue As Boolean?

        Public Property Name As String
            Get
                Return If(NameValue, DefaultName)
            End Get
            Set(value As String)
                NameValue = If(String.IsNullOrEmpty(value), Nothing, value)
            End Set
        End Property

        Public Property Size As Unit
            Get
                Return If(SizeValue, Unit.Point(DefaultSize))
            End Get
            Set(value As Unit)
                If value.IsEmpty Then SizeValue = Nothing Else SizeValue = value
            End Set
        End Property

        Public Property Bold As Boolean
            Get
                Return If(BoldValue, False)
            End Get
            Set(value As Boolean)
                BoldValue = value
            End Set
        End Property

        Public Property Italic As Boolean
            Get
                Return If(ItalicValue, False)
            End Get
            Set(value As Boolean)
                ItalicValue = value
            End Set
        End Property

        Public Property Underline As Boolean
            Get
                Return If(UnderlineValue, False)
            End Get
            Set(value As Boolean)
                UnderlineValue = value
            End Set
        End Property

        Friend Const DefaultName As String = "Microsoft Sans Serif"
        Friend Const DefaultSize As Double = 10
    End Class

    Public Class BackgroundImage
        Public Property MimeType As String = ""
        Public Property Repeat As BackgroundRepeat
    End Class

    ''' <summary>The looks of a report item: colours, borders, font, padding, alignment.</summary>
    Public Class Style
        Friend ColorValue, BackgroundColorValue, LineColorValue As System.Drawing.Color?
        Friend LineWidthValue As Unit?
        Friend TextAlignValue As HorizontalAlign?
        Friend VerticalAlignValue As VerticalAlign?

        Private ReadOnly _borderColor As New BorderColor()
        Private ReadOnly _borderStyle As New BorderStyle()
        Private ReadOnly _borderWidth As New BorderWidth()
        Private ReadOnly _font As New Font()
        Private ReadOnly _padding As New Padding()
        Private ReadOnly _backgroundImage As New BackgroundImage()

        Private Shared Function NormColor(value As System.Drawing.Color) As System.Drawing.Color?
            If value.IsEmpty Then Return Nothing
            Return value
        End Function

        Public Property Color As System.Drawing.Color
            Get
                Return If(ColorValue, System.Drawing.Color.Empty)
            End Get
            Set(value As System.Drawing.Color)
                ColorValue = NormColor(value)
            End Set
        End Property

        Public Property BackgroundColor As System.Drawing.Color
            Get
                Return If(BackgroundColorValue, System.Drawing.Color.Empty)
            End Get
            Set(value As System.Drawing.Color)
                BackgroundColorValue = NormColor(value)
            End Set
        End Property

        Public Property LineColor As System.Drawing.Color
            Get
                Return If(LineColorValue, System.Drawing.Color.Black)
            End Get
            Set(value As System.Drawing.Color)
                LineColorValue = NormColor(value)
            End Set
        End Property

        Public Property LineWidth As Unit
            Get
                Return If(LineWidthValue, Unit.Point(1))
            End Get
            Set(value As Unit)
                If value.IsEmpty Then LineWidthValue = Nothing Else LineWidthValue = value
            End Set
        End Property

        Public Property TextAlign As HorizontalAlign
            Get
                Return If(TextAlignValue, HorizontalAlign.Left)
            End Get
            Set(value As HorizontalAlign)
                TextAlignValue = value
            End Set
        End Property

        Public Property VerticalAlign As VerticalAlign
            Get
                Return If(VerticalAlignValue, VerticalAlign.Top)
            End Get
            Set(value As VerticalAlign)
                VerticalAlignValue = value
            End Set
        End Property

        Public ReadOnly Property BorderColor As BorderColor
            Get
                Return _borderColor
            End Get
        End Property

        Public ReadOnly Property BorderStyle As BorderStyle
            Get
                Return _borderStyle
            End Get
        End Property

        Public ReadOnly Property BorderWidth As BorderWidth
            Get
                Return _borderWidth
            End Get
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return _font
            End Get
        End Property

        Public ReadOnly Property Padding As Padding
            Get
                Return _padding
            End Get
        End Property

        Public ReadOnly Property BackgroundImage As BackgroundImage
            Get
                Return _backgroundImage
            End Get
        End Property
    End Class

    Public Interface ISelector
        Function Matches(item As Object) As Boolean
    End Interface

    ''' <summary>Selects the report items of a type or of a type derived from it.</summary>
    Public Class TypeSelector
        Implements ISelector

        Private ReadOnly _type As Type

        Public Sub New(type As Type)
            _type = type
        End Sub

        Public Function Matches(item As Object) As Boolean Implements ISelector.Matches
            Return item IsNot Nothing AndAlso _type IsNot Nothing AndAlso _type.IsInstanceOfType(item)
        End Function
    End Class

    Public Class SelectorCollection
        Inherits Collection(Of ISelector)

        Public Sub AddRange(selectors As IEnumerable(Of ISelector))
            For Each s In selectors
                Add(s)
            Next
        End Sub
    End Class

    ''' <summary>A style that applies to every item one of its selectors matches.</summary>
    Public Class StyleRule
        Private ReadOnly _selectors As New SelectorCollection()
        Private ReadOnly _style As New Style()

        Public ReadOnly Property Selectors As SelectorCollection
            Get
                Return _selectors
            End Get
        End Property

        Public ReadOnly Property Style As Style
            Get
                Return _style
            End Get
        End Property

        Friend Function Matches(item As Object) As Boolean
            Return _selectors.Any(Function(s) s.Matches(item))
        End Function
    End Class

    Public Class StyleSheet
        Inherits Collection(Of StyleRule)

        Public Sub AddRange(rules As IEnumerable(Of StyleRule))
            For Each r In rules
                Add(r)
            Next
        End Sub
    End Class

End Namespace
