' Stand-in for Telerik UI for WinForms (not served by any registry): the basic controls.
' Each control is its WinForms counterpart plus the element tree for its looks; what the element
' tree sets that WinForms can show (text, alignment, images, fill colours, borders) is handed on.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.Primitives

Namespace Telerik.WinControls.Enumerations

    Public Enum ToggleState
        Off = 0
        [On] = 1
        Indeterminate = 2
    End Enum

    Public Enum SortStyle
        None = 0
        Ascending = 1
        Descending = 2
    End Enum

End Namespace

Namespace Telerik.WinControls.UI

    Friend Module RadControlSupport

        ''' <summary>A root element for a control with its main element as first child.</summary>
        Function MakeRoot(owner As Control, main As RadElement) As RootRadElement
            Dim root As New RootRadElement(owner)
            If main IsNot Nothing Then root.Children.Add(main)
            Return root
        End Function

        ''' <summary>Shows an element's tool tip text on the control.</summary>
        Sub FollowToolTip(owner As Control, element As RadElement, ByRef tip As ToolTip)
            Dim t As ToolTip = tip
            If t Is Nothing Then
                t = New ToolTip()
                tip = t
            End If
            t.SetToolTip(owner, element.ToolTipText)
        End Sub

        ''' <summary>Shows a text box's null text in grey while the box is empty and has no focus.</summary>
        Sub FollowNullText(box As TextBox, item As RadTextBoxItem)
            Dim hint As New Label() With {.AutoSize = False, .ForeColor = SystemColors.GrayText, .BackColor = Color.Transparent, .Cursor = Cursors.IBeam, .Visible = False, .UseMnemonic = False}
            Dim update As Action =
                Sub()
                    hint.Text = item.NullText
                    hint.Font = box.Font
                    hint.BackColor = box.BackColor
                    hint.Bounds = New Rectangle(1, 1, Math.Max(0, box.ClientSize.Width - 2), Math.Min(Math.Max(0, box.ClientSize.Height - 2), box.Font.Height + 2))
                    hint.Visible = Not String.IsNullOrEmpty(item.NullText) AndAlso box.TextLength = 0 AndAlso Not box.Focused
                End Sub
            AddHandler hint.Click, Sub(s, e) box.Focus()
            AddHandler box.TextChanged, Sub(s, e) update()
            AddHandler box.GotFocus, Sub(s, e) update()
            AddHandler box.LostFocus, Sub(s, e) update()
            AddHandler box.SizeChanged, Sub(s, e) update()
            AddHandler box.FontChanged, Sub(s, e) update()
            AddHandler box.BackColorChanged, Sub(s, e) update()
            AddHandler item.PropertyChanged, Sub(s, e) update()
            box.Controls.Add(hint)
        End Sub

        ''' <summary>Draws a control's text on one line in the area, placed as the alignment says and cut
        ''' at the edge, as Telerik draws a text that does not wrap; where the text is wider than the area
        ''' (the fonts here run wider than Segoe UI), its leading blanks give way first.</summary>
        Sub DrawTextLine(g As Graphics, owner As Control, area As Rectangle, align As ContentAlignment, mnemonic As Boolean)
            Dim flags = TextFormatFlags.SingleLine Or TextFormatFlags.NoPadding
            If Not mnemonic Then flags = flags Or TextFormatFlags.NoPrefix
            Dim text = owner.Text
            If TextRenderer.MeasureText(g, text, owner.Font, area.Size, flags).Width > area.Width Then text = text.TrimStart()
            TextRenderer.DrawText(g, text, owner.Font, area, If(owner.Enabled, owner.ForeColor, SystemColors.GrayText), flags Or AlignmentFlags(align))
        End Sub

        ''' <summary>The text flags that place a text as the content alignment says.</summary>
        Function AlignmentFlags(align As ContentAlignment) As TextFormatFlags
            Dim flags = TextFormatFlags.Default
            Select Case align
                Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter : flags = flags Or TextFormatFlags.HorizontalCenter
                Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight : flags = flags Or TextFormatFlags.Right
            End Select
            Select Case align
                Case ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight : flags = flags Or TextFormatFlags.VerticalCenter
                Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight : flags = flags Or TextFormatFlags.Bottom
            End Select
            Return flags
        End Function

        ''' <summary>A fill colour set on an element becomes the control's background.</summary>
        Sub FollowFill(owner As Control, fill As FillPrimitive)
            AddHandler fill.PropertyChanged,
                Sub(s, e)
                    If e.PropertyName = "BackColor" AndAlso Not fill.BackColor.IsEmpty Then
                        SetBackColor(owner, fill.BackColor)
                    End If
                End Sub
        End Sub

        ''' <summary>Sets a control's background; tool strips keep their own BackColor property.</summary>
        Sub SetBackColor(owner As Control, color As Color)
            Try
                Dim strip = TryCast(owner, ToolStrip)
                If strip IsNot Nothing Then
                    strip.BackColor = color
                Else
                    owner.BackColor = color
                End If
            Catch ex As ArgumentException
                ' The control takes no transparent background; its own colour stays.
            End Try
        End Sub
    End Module

    ''' <summary>Event args of a toggle state change.</summary>
    Public Class StateChangedEventArgs
        Inherits EventArgs

        Public Sub New(state As ToggleState)
            ToggleState = state
        End Sub

        Public ReadOnly Property ToggleState As ToggleState
    End Class

    Public Delegate Sub StateChangedEventHandler(sender As Object, args As StateChangedEventArgs)

    Public Class StateChangingEventArgs
        Inherits CancelEventArgs

        Public Sub New(oldValue As ToggleState, newValue As ToggleState, cancel As Boolean)
            MyBase.New(cancel)
            Me.OldValue = oldValue
            Me.NewValue = newValue
        End Sub

        Public ReadOnly Property OldValue As ToggleState
        Public ReadOnly Property NewValue As ToggleState
    End Class

    Public Delegate Sub StateChangingEventHandler(sender As Object, args As StateChangingEventArgs)

    Public Enum RadImageLayout
        None = 0
        Tile = 1
        Center = 2
        Stretch = 3
        Zoom = 4
    End Enum

    ''' <summary>Telerik's button: a WinForms Button.</summary>
    Public Class RadButton
        Inherits Button
        Implements ISupportInitialize

        Private ReadOnly _root As RootRadElement
        Private ReadOnly _element As RadButtonElement
        Private _tip As ToolTip

        Public Sub New()
            _element = New RadButtonElement(Me)
            _root = MakeRoot(Me, _element)
            AddHandler _element.PropertyChanged, AddressOf ElementChanged
            FollowFill(Me, _element.ButtonFillElement)
        End Sub

        Private Sub ElementChanged(sender As Object, e As PropertyChangedEventArgs)
            Select Case e.PropertyName
                Case "ToolTipText" : FollowToolTip(Me, _element, _tip)
                Case "Image" : MyBase.Image = _element.Image
                Case "ImageAlignment" : MyBase.ImageAlign = _element.ImageAlignment
                Case "TextAlignment" : MyBase.TextAlign = _element.TextAlignment
                Case "Enabled" : Enabled = _element.Enabled
                Case "DisplayStyle" : Invalidate()
            End Select
        End Sub

        ''' <summary>
        ''' ThemeName is only stored, here and on the other controls of this file; in Telerik,
        ''' setting it applies the named theme's styles to the control.
        ''' </summary>
        Public Property ThemeName As String = ""
        Public Property AutoScroll As Boolean
        Public Property TextWrap As Boolean

        Public Property DisplayStyle As DisplayStyle
            Get
                Return _element.DisplayStyle
            End Get
            Set(value As DisplayStyle)
                _element.DisplayStyle = value
            End Set
        End Property

        Private _hideText As Boolean

        ''' <summary>With DisplayStyle Image the button shows its image only: its Text stays (tool tip,
        ''' accessibility) but is neither drawn nor measured for AutoSize.</summary>
        Public Overrides Property Text As String
            Get
                Return If(_hideText, "", MyBase.Text)
            End Get
            Set(value As String)
                MyBase.Text = value
            End Set
        End Property

        ''' <summary>Without TextWrap the text stands on one line, as on Telerik's button; WinForms would
        ''' break it into lines and draw none where the button is lower than a line and its margins.</summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            _hideText = (DisplayStyle = DisplayStyle.Image) OrElse Not TextWrap
            Try
                MyBase.OnPaint(e)
            Finally
                _hideText = False
            End Try
            If DisplayStyle <> DisplayStyle.Image AndAlso Not TextWrap Then
                DrawTextLine(e.Graphics, Me, New Rectangle(Padding.Left, Padding.Top, ClientSize.Width - Padding.Horizontal, ClientSize.Height - Padding.Vertical), TextAlign, UseMnemonic)
            End If
        End Sub

        Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
            _hideText = (DisplayStyle = DisplayStyle.Image)
            Try
                Return MyBase.GetPreferredSize(proposedSize)
            Finally
                _hideText = False
            End Try
        End Function

        Public ReadOnly Property RootElement As RootRadElement
            Get
                Return _root
            End Get
        End Property

        Public ReadOnly Property ButtonElement As RadButtonElement
            Get
                Return _element
            End Get
        End Property

        Public Function GetChildAt(index As Integer) As RadElement
            Return _root.GetChildAt(index)
        End Function

        Public Property TextAlignment As ContentAlignment
            Get
                Return MyBase.TextAlign
            End Get
            Set(value As ContentAlignment)
                MyBase.TextAlign = value
            End Set
        End Property

        Public Property ImageAlignment As ContentAlignment
            Get
                Return MyBase.ImageAlign
            End Get
            Set(value As ContentAlignment)
                MyBase.ImageAlign = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _tip IsNot Nothing Then _tip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>A button that stays pressed: a check box drawn as a button.</summary>
    Public Class RadToggleButton
        Inherits CheckBox
        Implements ISupportInitialize

        Private ReadOnly _root As RootRadElement
        Private ReadOnly _element As RadToggleButtonElement

        Public Event ToggleStateChanged As StateChangedEventHandler

        Public Sub New()
            Appearance = Appearance.Button
            _element = New RadToggleButtonElement(Me)
            _root = MakeRoot(Me, _element)
        End Sub

        Public Property ThemeName As String = ""

        Public ReadOnly Property RootElement As RootRadElement
            Get
                Return _root
            End Get
        End Property

        Public ReadOnly Property ButtonElement As RadToggleButtonElement
            Get
                Return _element
            End Get
        End Property

        Public Function GetChildAt(index As Integer) As RadElement
            Return _root.GetChildAt(index)
        End Function

        Public Property IsChecked As Boolean
            Get
                Return Checked
            End Get
            Set(value As Boolean)
                Checked = value
            End Set
        End Property

        Public Property ToggleState As ToggleState
            Get
                Return CType(CInt(CheckState), ToggleState)
            End Get
            Set(value As ToggleState)
                CheckState = CType(CInt(value), CheckState)
            End Set
        End Property

        Protected Overrides Sub OnCheckStateChanged(e As EventArgs)
            MyBase.OnCheckStateChanged(e)
            RaiseEvent ToggleStateChanged(Me, New StateChangedEventArgs(ToggleState))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Telerik's check box: a WinForms CheckBox with a toggle state.</summary>
    Public Class RadCheckBox
        Inherits CheckBox
        Implements ISupportInitialize

        Private ReadOnly _root As RootRadElement
        Private ReadOnly _element As RadCheckBoxElement

        Public Event ToggleStateChanged As StateChangedEventHandler
        Public Event ToggleStateChanging As StateChangingEventHandler

        Public Sub New()
            _element = New RadCheckBoxElement(Me)
            _root = MakeRoot(Me, _element)
        End Sub

        Public Property ThemeName As String = ""

        Public ReadOnly Property RootElement As RootRadElement
            Get
                Return _root
            End Get
        End Property

        Public ReadOnly Property ButtonElement As RadCheckBoxElement
            Get
                Return _element
            End Get
        End Property

        Public ReadOnly Property CheckBoxElement As RadCheckBoxElement
            Get
                Return _element
            End Get
        End Property

        Public Function GetChildAt(index As Integer) As RadElement
            Return _root.GetChildAt(index)
        End Function

        Public Property IsChecked As Boolean
            Get
                Return Checked
            End Get
            Set(value As Boolean)
                Checked = value
            End Set
        End Property

        Public Property ToggleState As ToggleState
            Get
                Return CType(CInt(CheckState), ToggleState)
            End Get
            Set(value As ToggleState)
                CheckState = CType(CInt(value), CheckState)
            End Set
        End Property

        Public Property TextAlignment As ContentAlignment
            Get
                Return TextAlign
            End Get
            Set(value As ContentAlignment)
                TextAlign = value
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            Dim next1 As ToggleState
            Select Case ToggleState
                Case ToggleState.Off : next1 = ToggleState.On
                Case ToggleState.On : next1 = If(ThreeState, ToggleState.Indeterminate, ToggleState.Off)
                Case Else : next1 = ToggleState.Off
            End Select
            Dim args As New StateChangingEventArgs(ToggleState, next1, False)
            RaiseEvent ToggleStateChanging(Me, args)
            If args.Cancel Then Return
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnCheckStateChanged(e As EventArgs)
            MyBase.OnCheckStateChanged(e)
            RaiseEvent ToggleStateChanged(Me, New StateChangedEventArgs(ToggleState))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Telerik's radio button: a WinForms RadioButton with a toggle state.</summary>
    Public Class RadRadioButton
        Inherits RadioButton
        Implements ISupportInitialize

        Private ReadOnly _root As RootRadElement
        Private ReadOnly _element As RadRadioButtonElement

        Public Event ToggleStateChanged As StateChangedEventHandler

        Public Sub New()
            _element = New RadRadioButtonElement(Me)
            _root = MakeRoot(Me, _element)
        End Sub

        Public Property ThemeName As String = ""

        Public ReadOnly Property RootElement As RootRadElement
            Get
                Return _root
            End Get
        End Property

        Public ReadOnly Property ButtonElement As RadRadioButtonElement
            Get
                Return _element
            End Get
        End Property

        Public Function GetChildAt(index As Integer) As RadElement
            Return _root.GetChildAt(index)
        End Function

        Public Property IsChecked As Boolean
            Get
                Return Checked
            End Get
            Set(value As Boolean)
                Checked = value
            End Set
        End Property

        Public Property ToggleState As ToggleState
            Get
                Return If(Checked, ToggleState.On, ToggleState.Off)
            End Get
            Set(value As ToggleState)
                Checked = (value = ToggleState.On)
            End Set
        End Property

        Public Property TextAlignment As ContentAlignment
            Get
                Return TextAlign
            End Get
            Set(value As ContentAlignment)
                TextAlign = value
            End Set
        End Property

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            RaiseEvent ToggleStateChanged(Me, New StateChangedEventArgs(ToggleState))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Telerik's label: a WinForms Label that sizes itself to its text.</summary>
    Public Class RadLabel
        Inherits Label
        Implements ISupportInitialize

        Private ReadOnly _root As RootRadElement
        Private ReadOnly _element As RadLabelElement

        Public Sub New()
            _element = New RadLabelElement(Me)
            _root = MakeRoot(Me, _element)
            AutoSize = True
            AddHandler _element.PropertyChanged, AddressOf ElementChanged
            FollowFill(Me, _element.LabelFill)
        End Sub

        Private Sub ElementChanged(sender As Object, e As PropertyChangedEventArgs)
            Select Case e.PropertyName
                Case "TextAlignment" : TextAlign = _element.TextAlignment
                Case "Image" : Image = _element.Image
                Case "TextWrap" : Invalidate()
            End Select
        End Sub

        Public Property ThemeName As String = ""

        Public ReadOnly Property RootElement As RootRadElement
            Get
                Return _root
            End Get
        End Property

        Public ReadOnly Property LabelElement As RadLabelElement
            Get
                Return _element
            End Get
        End Property

        Public Function GetChildAt(index As Integer) As RadElement
            Return _root.GetChildAt(index)
        End Function

        Public Property TextAlignment As ContentAlignment
            Get
                Return TextAlign
            End Get
            Set(value As ContentAlignment)
                TextAlign = value
            End Set
        End Property

        ''' <summary>A fixed-size label with room for one line only shows its text on that line, cut at the
        ''' edge; WinForms would break it onto a second line the label has no room for.</summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If AutoSize OrElse Image IsNot Nothing OrElse String.IsNullOrEmpty(Text) OrElse ClientSize.Height >= 2 * Font.Height Then
                MyBase.OnPaint(e)
                Return
            End If
            DrawTextLine(e.Graphics, Me, ClientRectangle, TextAlign, UseMnemonic)
        End Sub

        ''' <summary>Whether the text may break onto more lines; a label of fixed size breaks its text
        ''' where it has room for more lines.</summary>
        Public Property TextWrap As Boolean
            Get
                Return _element.TextWrap
            End Get
            Set(value As Boolean)
                _element.TextWrap = value
            End Set
        End Property

        Public Property BorderVisible As Boolean
            Get
                Return BorderStyle <> BorderStyle.None
            End Get
            Set(value As Boolean)
                BorderStyle = If(value, BorderStyle.FixedSingle, BorderStyle.None)
            End Set
        End Property

        Public Property ImageAlignment As ContentAlignment
            Get
                Return ImageAlign
            End Get
            Set(value As ContentAlignment)
                ImageAlign = value
            End Set
        End Property

        ''' <summary>
        ''' Only stored in this stub: the WinForms Label places its image and text by ImageAlign and
        ''' TextAlign alone, while Telerik's label arranges them as this property says.
        ''' </summary>
        Public Property TextImageRelation As TextImageRelation

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Telerik's text box: a WinForms TextBox with an element tree and a null text.</summary>
    Public Class RadTextBox
        Inherits TextBox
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

        Private ReadOnly _root As RootRadElement
        Private ReadOnly _element As RadTextBoxElement

        Public Sub New()
            _element = New RadTextBoxElement(Me)
            _root = MakeRoot(Me, _element)
            FollowFill(Me, _element.Fill)
            FollowNullText(Me, _element.TextBoxItem)
            AddHandler DataBindings.CollectionChanging, AddressOf BindingsClearing
            AddHandler DataBindings.CollectionChanged, AddressOf BindingAdded
        End Sub

        ''' <summary>Mono keeps cleared bindings working on the box; as in Windows Forms they stop here. The box
        ''' starts empty for the next binding, whose first text Mono reads back as if typed.</summary>
        Private Sub BindingsClearing(sender As Object, e As CollectionChangeEventArgs)
            If e.Action <> CollectionChangeAction.Refresh Then Return
            For Each cleared As Binding In DataBindings
                cleared.DataSourceUpdateMode = DataSourceUpdateMode.Never
                cleared.ControlUpdateMode = ControlUpdateMode.Never
            Next
            Text = ""
        End Sub

        ''' <summary>Mono's Binding constructor drops its formattingEnabled argument. A binding given a format
        ''' string was made with formatting on, so it gets it back: as in Windows Forms, a typed value that does
        ''' not parse yet stays in the box, and the value goes to the data source once it parses. As there too,
        ''' the text the binding itself puts into the box (an empty one for a missing date) is not read back.</summary>
        Private Sub BindingAdded(sender As Object, e As CollectionChangeEventArgs)
            Dim added = TryCast(e.Element, Binding)
            If added Is Nothing OrElse added.FormatString = "" Then Return
            Dim mode = added.DataSourceUpdateMode
            AddHandler added.Format, Sub() added.DataSourceUpdateMode = DataSourceUpdateMode.Never
            AddHandler added.BindingComplete, Sub(b, c) If c.BindingCompleteContext = BindingCompleteContext.ControlUpdate Then added.DataSourceUpdateMode = mode
            added.FormattingEnabled = True
        End Sub

        Public Property ThemeName As String = ""

        ''' <summary>The hint text Telerik shows while the box is empty.</summary>
        Public Property NullText As String
            Get
                Return _element.TextBoxItem.NullText
            End Get
            Set(value As String)
                _element.TextBoxItem.NullText = If(value, "")
            End Set
        End Property

        Public ReadOnly Property RootElement As RootRadElement
            Get
                Return _root
            End Get
        End Property

        Public ReadOnly Property TextBoxElement As RadTextBoxElement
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

    ''' <summary>Telerik's light text box: a WinForms TextBox as well.</summary>
    Public Class RadTextBoxControl
        Inherits TextBox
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

        Private ReadOnly _root As RootRadElement
        Private ReadOnly _element As RadTextBoxElement

        Public Sub New()
            _element = New RadTextBoxElement(Me)
            _root = MakeRoot(Me, _element)
            FollowFill(Me, _element.Fill)
            FollowNullText(Me, _element.TextBoxItem)
        End Sub

        Public Property ThemeName As String = ""

        Public Property NullText As String
            Get
                Return _element.TextBoxItem.NullText
            End Get
            Set(value As String)
                _element.TextBoxItem.NullText = If(value, "")
            End Set
        End Property

        Public ReadOnly Property RootElement As RootRadElement
            Get
                Return _root
            End Get
        End Property

        Public ReadOnly Property TextBoxElement As RadTextBoxElement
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

    ''' <summary>Telerik's panel: a WinForms Panel with a thin border the element tree can hide. The border is
    ''' drawn, not the WinForms BorderStyle: changing that once the panel is shown leaves the places its
    ''' children later leave unpainted (black) under Mono's X11 driver.</summary>
    Public Class RadPanel
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly _root As RootRadElement
        Private ReadOnly _element As RadPanelElement

        Public Sub New()
            _element = New RadPanelElement(Me)
            _root = MakeRoot(Me, _element)
            SetStyle(ControlStyles.ResizeRedraw, True)
            FollowFill(Me, _element.PanelFill)
            AddHandler _element.PanelBorder.VisibilityChanged, Sub(s, e) Invalidate()
            AddHandler _root.PropertyChanged, Sub(s, e) Invalidate()
        End Sub

        Public Property ThemeName As String = ""
        Public Property TextAlignment As ContentAlignment = ContentAlignment.MiddleLeft

        <Browsable(True), EditorBrowsable(EditorBrowsableState.Always)>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property RootElement As RootRadElement
            Get
                Return _root
            End Get
        End Property

        Public ReadOnly Property PanelElement As RadPanelElement
            Get
                Return _element
            End Get
        End Property

        Public Function GetChildAt(index As Integer) As RadElement
            Return _root.GetChildAt(index)
        End Function

        ''' <summary>Telerik panels show their text; it is drawn as a label would be. The thin border shows
        ''' unless the element tree hides it; a panel cut to a shape has none, as a square border would
        ''' stick out of the rounded outline.</summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim shaped = _root.ApplyShapeToControl AndAlso _root.Shape IsNot Nothing
            If _element.PanelBorder.Visibility = ElementVisibility.Visible AndAlso Not shaped Then ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.WindowFrame, ButtonBorderStyle.Solid)
            If String.IsNullOrEmpty(Text) Then Return
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor, TextFormatFlags.WordBreak Or AlignmentFlags(TextAlignment))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Telerik's group box: a WinForms GroupBox whose header text is its Text.</summary>
    Public Class RadGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Private ReadOnly _root As RootRadElement

        Public Sub New()
            _root = MakeRoot(Me, New RadPanelElement(Me))
        End Sub

        Public Property ThemeName As String = ""
        ''' <summary>
        ''' Only stored in this stub: the WinForms GroupBox draws its header where it always does,
        ''' while Telerik's group box places the header as this says.
        ''' </summary>
        Public Property HeaderAlignment As ContentAlignment = ContentAlignment.TopLeft

        Public Property HeaderText As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Public ReadOnly Property RootElement As RootRadElement
            Get
                Return _root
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

    ''' <summary>A panel that scrolls its content.</summary>
    Public Class RadScrollablePanel
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly _root As RootRadElement

        Public Sub New()
            _root = MakeRoot(Me, New RadPanelElement(Me))
            PanelContainer = New ScrollablePanelContainer() With {.Dock = DockStyle.Fill}
            MyBase.Controls.Add(PanelContainer)
        End Sub

        Public Property ThemeName As String = ""

        ''' <summary>The scrolling area the content goes into.</summary>
        Public ReadOnly Property PanelContainer As ScrollablePanelContainer

        Public ReadOnly Property RootElement As RootRadElement
            Get
                Return _root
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

    ''' <summary>The scrolling area of a scrollable panel.</summary>
    Public Class ScrollablePanelContainer
        Inherits Panel

        Public Sub New()
            AutoScroll = True
        End Sub
    End Class

    ''' <summary>The scrolling area of a data entry form.</summary>
    Public Class DataEntryScrollablePanelContainer
        Inherits ScrollablePanelContainer
    End Class

    ''' <summary>A thin line between other controls.</summary>
    Public Class RadSeparator
        Inherits Control
        Implements ISupportInitialize

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
            Size = New Size(200, 4)
        End Sub

        Public Property ThemeName As String = ""
        Public Property Orientation As Orientation = Orientation.Horizontal
        Public Property ShadowOffset As Point = New Point(0, 1)
        ''' <summary>
        ''' ShowShadow and ShadowOffset are only stored: OnPaint draws a single line through the
        ''' middle, while Telerik's separator also draws a shadow line at the offset.
        ''' </summary>
        Public Property ShowShadow As Boolean = True

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using p As New Pen(SystemColors.ControlDark)
                If Orientation = Orientation.Horizontal Then
                    Dim y = Height \ 2
                    e.Graphics.DrawLine(p, 0, y, Width, y)
                Else
                    Dim x = Width \ 2
                    e.Graphics.DrawLine(p, x, 0, x, Height)
                End If
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Telerik's picture box: a WinForms PictureBox with its own context menu (open, save,
    ''' cut, copy, paste, remove) whose texts come from RadPictureBoxLocalizationProvider.</summary>
    Public Class RadPictureBox
        Inherits PictureBox

        Private ReadOnly _root As RootRadElement
        Private ReadOnly _element As RadPictureBoxElement
        Private _menu As RadDropDownMenu
        Private _props As PictureBoxContextMenuProperties
        Private _tip As ToolTip

        Public Event ContextMenuOpening As CancelEventHandler
        Public Event ContextMenuItemClick As HandledEventHandler
        Public Event ImageLoaded As EventHandler
        Public Event ImageSaved As EventHandler
        Public Event ImageRemoved As EventHandler
        Public Event ToolTipTextNeeded As EventHandler(Of ToolTipTextNeededEventArgs)

        Public Sub New()
            _element = New RadPictureBoxElement(Me)
            _root = MakeRoot(Me, _element)
        End Sub

        Public Property ThemeName As String = ""
        Public Property ContextMenuEnabled As Boolean

        Public ReadOnly Property RootElement As RootRadElement
            Get
                Return _root
            End Get
        End Property

        Public ReadOnly Property PictureBoxElement As RadPictureBoxElement
            Get
                Return _element
            End Get
        End Property

        Public Function GetChildAt(index As Integer) As RadElement
            Return _root.GetChildAt(index)
        End Function

        Public Property ImageLayout As RadImageLayout
            Get
                Select Case SizeMode
                    Case PictureBoxSizeMode.CenterImage : Return RadImageLayout.Center
                    Case PictureBoxSizeMode.StretchImage : Return RadImageLayout.Stretch
                    Case PictureBoxSizeMode.Zoom : Return RadImageLayout.Zoom
                    Case Else : Return RadImageLayout.None
                End Select
            End Get
            Set(value As RadImageLayout)
                Select Case value
                    Case RadImageLayout.Center : SizeMode = PictureBoxSizeMode.CenterImage
                    Case RadImageLayout.Stretch : SizeMode = PictureBoxSizeMode.StretchImage
                    Case RadImageLayout.Zoom : SizeMode = PictureBoxSizeMode.Zoom
                    Case Else : SizeMode = PictureBoxSizeMode.Normal
                End Select
            End Set
        End Property

        ''' <summary>The context menu; items the code removes stay removed.</summary>
        Public ReadOnly Property ContextMenuDropDown As RadDropDownMenu
            Get
                EnsureMenu()
                Return _menu
            End Get
        End Property

        ''' <summary>The built-in items of the context menu.</summary>
        Public ReadOnly Property ContextMenuProperties As PictureBoxContextMenuProperties
            Get
                EnsureMenu()
                Return _props
            End Get
        End Property

        Private Sub EnsureMenu()
            If _menu IsNot Nothing Then Return
            _props = New PictureBoxContextMenuProperties()
            _menu = New RadDropDownMenu()
            _menu.Items.AddRange(_props.OpenItem, _props.SaveItem, _props.EditItem, _props.CutItem, _props.CopyItem, _props.PasteItem, _props.RemoveItem)
            For Each it In _props.AllItems
                AddHandler it.Click, AddressOf MenuItemClicked
            Next
            LocalizeMenu()
        End Sub

        ''' <summary>The texts of the menu items, asked of the current provider.</summary>
        Private Sub LocalizeMenu()
            Dim p = Global.Telerik.WinControls.Localization.LocalizationProvider(Of RadPictureBoxLocalizationProvider).CurrentProvider
            SetItemText(_props.OpenItem, p.GetLocalizedString(RadPictureBoxStringId.OpenMenuItem))
            SetItemText(_props.SaveItem, p.GetLocalizedString(RadPictureBoxStringId.SaveMenuItem))
            SetItemText(_props.EditItem, p.GetLocalizedString(RadPictureBoxStringId.EditMenuItem))
            SetItemText(_props.CutItem, p.GetLocalizedString(RadPictureBoxStringId.CutMenuItem))
            SetItemText(_props.CopyItem, p.GetLocalizedString(RadPictureBoxStringId.CopyMenuItem))
            SetItemText(_props.PasteItem, p.GetLocalizedString(RadPictureBoxStringId.PasteMenuItem))
            SetItemText(_props.RemoveItem, p.GetLocalizedString(RadPictureBoxStringId.RemoveMenuItem))
        End Sub

        Private Shared Sub SetItemText(item As RadMenuItem, text As String)
            item.Text = text
            item.AccessibleName = text
            item.AccessibleDescription = text
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If e.Button <> MouseButtons.Right OrElse Not ContextMenuEnabled Then Return
            EnsureMenu()
            LocalizeMenu()
            _props.SaveItem.Enabled = Image IsNot Nothing
            _props.CutItem.Enabled = Image IsNot Nothing
            _props.CopyItem.Enabled = Image IsNot Nothing
            _props.RemoveItem.Enabled = Image IsNot Nothing
            _props.EditItem.Enabled = Image IsNot Nothing
            _props.PasteItem.Enabled = Clipboard.ContainsImage()
            Dim args As New CancelEventArgs()
            RaiseEvent ContextMenuOpening(Me, args)
            If args.Cancel Then Return
            _menu.Show(Me, e.Location)
        End Sub

        Private Sub MenuItemClicked(sender As Object, e As EventArgs)
            Dim args As New HandledEventArgs(False)
            RaiseEvent ContextMenuItemClick(sender, args)
            If args.Handled Then Return
            If sender Is _props.OpenItem Then
                OpenImage()
            ElseIf sender Is _props.SaveItem Then
                SaveImage()
            ElseIf sender Is _props.RemoveItem Then
                Image = Nothing
                RaiseEvent ImageRemoved(Me, EventArgs.Empty)
            ElseIf sender Is _props.CopyItem Then
                If Image IsNot Nothing Then Clipboard.SetImage(Image)
            ElseIf sender Is _props.CutItem Then
                If Image IsNot Nothing Then
                    Clipboard.SetImage(Image)
                    Image = Nothing
                    RaiseEvent ImageRemoved(Me, EventArgs.Empty)
                End If
            ElseIf sender Is _props.PasteItem Then
                If Clipboard.ContainsImage() Then
                    Image = Clipboard.GetImage()
                    RaiseEvent ImageLoaded(Me, EventArgs.Empty)
                End If
            End If
        End Sub

        Private Sub OpenImage()
            Using dlg As New OpenFileDialog()
                dlg.Filter = "Images|*.png;*.jpg;*.jpeg;*.bmp;*.gif;*.tif;*.tiff|*.*|*.*"
                If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
                Dim p = Global.Telerik.WinControls.Localization.LocalizationProvider(Of RadPictureBoxLocalizationProvider).CurrentProvider
                Try
                    Using fs As New IO.FileStream(dlg.FileName, IO.FileMode.Open, IO.FileAccess.Read)
                        Image = New Bitmap(Image.FromStream(fs))
                    End Using
                Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is OutOfMemoryException
                    RadMessageBox.Show(Me, p.GetLocalizedString(RadPictureBoxStringId.ErrorLoadingImageText), p.GetLocalizedString(RadPictureBoxStringId.ErrorLoadingImageCaption), MessageBoxButtons.OK, RadMessageIcon.Error)
                    Return
                End Try
            End Using
            RaiseEvent ImageLoaded(Me, EventArgs.Empty)
        End Sub

        Private Sub SaveImage()
            If Image Is Nothing Then Return
            Dim p = Global.Telerik.WinControls.Localization.LocalizationProvider(Of RadPictureBoxLocalizationProvider).CurrentProvider
            Using dlg As New SaveFileDialog()
                dlg.Filter = "PNG|*.png|JPEG|*.jpg|BMP|*.bmp"
                dlg.FileName = p.GetLocalizedString(RadPictureBoxStringId.DefaultImageSaveName)
                If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
                Try
                    Dim fmt = Imaging.ImageFormat.Png
                    Select Case IO.Path.GetExtension(dlg.FileName).ToLowerInvariant()
                        Case ".jpg", ".jpeg" : fmt = Imaging.ImageFormat.Jpeg
                        Case ".bmp" : fmt = Imaging.ImageFormat.Bmp
                    End Select
                    Image.Save(dlg.FileName, fmt)
                Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is Runtime.InteropServices.ExternalException OrElse TypeOf ex Is UnauthorizedAccessException
                    RadMessageBox.Show(Me, p.GetLocalizedString(RadPictureBoxStringId.ErrorSavingImageText), p.GetLocalizedString(RadPictureBoxStringId.ErrorSavingImageCaption), MessageBoxButtons.OK, RadMessageIcon.Error)
                    Return
                End Try
            End Using
            RaiseEvent ImageSaved(Me, EventArgs.Empty)
        End Sub

        ''' <summary>The picture box asks its handlers for the tool tip text when the mouse rests on it.</summary>
        Protected Overrides Sub OnMouseHover(e As EventArgs)
            MyBase.OnMouseHover(e)
            Dim args As New ToolTipTextNeededEventArgs("")
            RaiseEvent ToolTipTextNeeded(Me, args)
            If String.IsNullOrEmpty(args.ToolTipText) Then Return
            If _tip Is Nothing Then _tip = New ToolTip()
            _tip.Show(args.ToolTipText, Me, PointToClient(Cursor.Position) + New Size(0, 20), 5000)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            If _tip IsNot Nothing Then _tip.Hide(Me)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                If _tip IsNot Nothing Then _tip.Dispose()
                If _menu IsNot Nothing Then _menu.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>The built-in items of a picture box's context menu.</summary>
    Public Class PictureBoxContextMenuProperties
        Public ReadOnly Property OpenItem As New RadMenuItem()
        Public ReadOnly Property SaveItem As New RadMenuItem()
        Public ReadOnly Property EditItem As New RadMenuItem()
        Public ReadOnly Property CutItem As New RadMenuItem()
        Public ReadOnly Property CopyItem As New RadMenuItem()
        Public ReadOnly Property PasteItem As New RadMenuItem()
        Public ReadOnly Property RemoveItem As New RadMenuItem()

        Friend ReadOnly Property AllItems As RadMenuItem()
            Get
                Return {OpenItem, SaveItem, EditItem, CutItem, CopyItem, PasteItem, RemoveItem}
            End Get
        End Property
    End Class

    ''' <summary>Telerik's progress bar: a WinForms ProgressBar; Value1 is its value.</summary>
    Public Class RadProgressBar
        Inherits ProgressBar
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

        Private ReadOnly _root As RootRadElement
        Private ReadOnly _element As RadProgressBarElement

        Public Sub New()
            _element = New RadProgressBarElement(Me)
            _root = MakeRoot(Me, _element)
        End Sub

        Public Property ThemeName As String = ""
        ''' <summary>
        ''' Value2 is only stored in this stub, while Telerik's bar shows it as a second progress
        ''' indicator.
        ''' </summary>
        Public Property Value2 As Integer
        Public Property ShowProgressIndicators As Boolean

        ''' <summary>The progress shown; values outside Minimum..Maximum are held at the nearest end.</summary>
        Public Property Value1 As Integer
            Get
                Return Value
            End Get
            Set(value As Integer)
                Me.Value = Math.Max(Minimum, Math.Min(Maximum, value))
            End Set
        End Property

        ''' <summary>
        ''' The text is kept, but the WinForms ProgressBar does not draw it, while Telerik's
        ''' progress bar shows its text on the bar.
        ''' </summary>
        <Browsable(True), EditorBrowsable(EditorBrowsableState.Always)>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
            End Set
        End Property

        Public ReadOnly Property RootElement As RootRadElement
            Get
                Return _root
            End Get
        End Property

        Public ReadOnly Property ProgressBarElement As RadProgressBarElement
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

End Namespace
