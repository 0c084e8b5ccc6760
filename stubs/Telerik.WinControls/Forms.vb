' Stand-in for Telerik UI for WinForms (not served by any registry): RadForm and its title bar.
' RadForm is a WinForms Form; hiding the title bar element takes the window's border away.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Telerik.WinControls.Primitives

Namespace Telerik.WinControls.UI

    ''' <summary>The title bar of a RadForm; collapsing it shows the form without a caption.</summary>
    Public Class RadTitleBarElement
        Inherits RadItem

        Private ReadOnly _form As Form
        Private _shownStyle As FormBorderStyle = FormBorderStyle.Sizable

        Public Sub New()
        End Sub

        Public Sub New(form As Form)
            _form = form
            FillPrimitive = AddChild(New FillPrimitive())
            BorderPrimitive = AddChild(New BorderPrimitive())
            TitlePrimitive = AddChild(New TextPrimitive())
            MinimizeButton = AddChild(New RadButtonElement())
            MaximizeButton = AddChild(New RadButtonElement())
            CloseButton = AddChild(New RadButtonElement())
        End Sub

        Public ReadOnly Property FillPrimitive As FillPrimitive
        Public ReadOnly Property BorderPrimitive As BorderPrimitive
        Public ReadOnly Property TitlePrimitive As TextPrimitive
        Public ReadOnly Property MinimizeButton As RadButtonElement
        Public ReadOnly Property MaximizeButton As RadButtonElement
        Public ReadOnly Property CloseButton As RadButtonElement

        Public Overrides Property Text As String
            Get
                If _form IsNot Nothing Then Return _form.Text
                Return MyBase.Text
            End Get
            Set(value As String)
                If _form IsNot Nothing Then _form.Text = value Else MyBase.Text = value
            End Set
        End Property

        Protected Overrides Sub OnVisibilityChanged()
            MyBase.OnVisibilityChanged()
            If _form Is Nothing Then Return
            If Visibility = ElementVisibility.Visible Then
                If _form.FormBorderStyle = FormBorderStyle.None Then _form.FormBorderStyle = _shownStyle
            ElseIf _form.FormBorderStyle <> FormBorderStyle.None Then
                _shownStyle = _form.FormBorderStyle
                _form.FormBorderStyle = FormBorderStyle.None
            End If
        End Sub
    End Class

    ''' <summary>The element of a whole RadForm: title bar and border.</summary>
    Public Class RadFormElement
        Inherits VisualElement

        Private ReadOnly _form As Form

        Public Sub New(form As Form)
            _form = form
            TitleBar = AddChild(New RadTitleBarElement(form))
            Border = AddChild(New BorderPrimitive())
        End Sub

        Public ReadOnly Property TitleBar As RadTitleBarElement
        Public ReadOnly Property Border As BorderPrimitive

        Public Overrides Property Text As String
            Get
                Return _form.Text
            End Get
            Set(value As String)
                _form.Text = value
            End Set
        End Property
    End Class

    ''' <summary>How a RadForm draws its frame; kept for the designer.</summary>
    Public Class FormControlBehavior
        Public Property Form As Form
    End Class

    Public Class RadFormBehavior
        Inherits FormControlBehavior
    End Class

    ''' <summary>The frame behaviour of a form that carries a ribbon bar.</summary>
    Public Class RadRibbonFormBehavior
        Inherits RadFormBehavior

        Public Sub New()
        End Sub

        Public Sub New(form As Form)
            Me.Form = form
        End Sub
    End Class

    ''' <summary>Telerik's form: a WinForms Form with an element tree for its looks.</summary>
    Public Class RadForm
        Inherits Form
        Implements ISupportInitializeNotification

        Private _root As RootRadElement
        Private _formElement As RadFormElement
        Private _initializing As Boolean

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>Raised when the designer code has finished (EndInit).</summary>
        Public Event Initialized As EventHandler Implements ISupportInitializeNotification.Initialized

        Private _autoScaleMode As AutoScaleMode = AutoScaleMode.Inherit

        ''' <summary>Telerik forms keep their designed sizes and scale with the screen's DPI only, not with
        ''' their font; the Font mode the designer writes is kept as a setting and no font scaling is done.</summary>
        Public Shadows Property AutoScaleMode As AutoScaleMode
            Get
                Return _autoScaleMode
            End Get
            Set(value As AutoScaleMode)
                _autoScaleMode = value
                MyBase.AutoScaleMode = If(value = AutoScaleMode.Font, AutoScaleMode.None, value)
            End Set
        End Property

        Public Property ThemeName As String = ""
        Public Property ThemeClassName As String = ""
        Public Property AllowTheming As Boolean = True
        Public Property FormBehavior As FormControlBehavior

        Public ReadOnly Property RootElement As RootRadElement
            Get
                If _root Is Nothing Then _root = New RootRadElement(Me)
                Return _root
            End Get
        End Property

        Public ReadOnly Property FormElement As RadFormElement
            Get
                If _formElement Is Nothing Then _formElement = New RadFormElement(Me)
                Return _formElement
            End Get
        End Property

        Public Function GetChildAt(index As Integer) As RadElement
            If index = 0 Then Return FormElement
            Return RootElement.GetChildAt(index)
        End Function

        Public ReadOnly Property IsInitialized As Boolean Implements ISupportInitializeNotification.IsInitialized
            Get
                Return Not _initializing
            End Get
        End Property

        Public Overridable Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            RaiseEvent Initialized(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Mono's ShowDialog disables the other windows and enables them again only when a dialog
        ''' result closes the dialog. As in Windows Forms, a disposed form is refused before any window is
        ''' disabled, and disposing the shown form ends the dialog with Cancel.</summary>
        Public Overloads Function ShowDialog() As DialogResult
            If IsDisposed Then Throw New ObjectDisposedException(Me.GetType().Name)
            Return MyBase.ShowDialog()
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso Modal AndAlso DialogResult = DialogResult.None Then DialogResult = DialogResult.Cancel
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
