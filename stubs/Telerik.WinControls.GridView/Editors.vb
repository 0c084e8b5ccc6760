' Stand-in for Telerik UI for WinForms grid (not served by any registry): the cell editors a grid opens.
Imports System.Windows.Forms

Namespace Telerik.WinControls.UI

    Public Interface IInputEditor
        Property Value As Object
        ReadOnly Property IsModified As Boolean
        Sub BeginEdit()
        Function EndEdit() As Boolean
    End Interface

    ''' <summary>The editor a grid opens in a cell; text editors work through the grid's edit box.</summary>
    Public MustInherit Class BaseGridEditor
        Implements IInputEditor

        Private _value As Object
        Private _original As Object
        Friend EditControl As Control

        Public Event ValueChanged As EventHandler

        Public Overridable Property Value As Object Implements IInputEditor.Value
            Get
                ' Once a control is attached, every editor here reads its value back as that
                ' control's text, so the spin and date editors give a string; in the library they
                ' give a number and a date.
                If EditControl IsNot Nothing Then Return EditControl.Text
                Return _value
            End Get
            Set(value As Object)
                _value = value
                If EditControl IsNot Nothing Then EditControl.Text = If(value Is Nothing OrElse TypeOf value Is DBNull, "", Convert.ToString(value))
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public ReadOnly Property IsModified As Boolean Implements IInputEditor.IsModified
            Get
                Return Not Object.Equals(_original, Value)
            End Get
        End Property

        Public Overridable Property EditorElement As RadElement = New RadElement()

        Public Sub BeginEdit() Implements IInputEditor.BeginEdit
            _original = Value
        End Sub

        Public Function EndEdit() As Boolean Implements IInputEditor.EndEdit
            Return True
        End Function

        Friend Sub Attach(control As Control)
            EditControl = control
            _original = Value
            OnAttached()
        End Sub

        Protected Overridable Sub OnAttached()
        End Sub

        Friend Sub RaiseValueChanged()
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class RadTextBoxEditor
        Inherits BaseGridEditor

        Private _multiline As Boolean
        Private _maxLength As Integer = 32767

        Public Property Multiline As Boolean
            Get
                Return _multiline
            End Get
            Set(value As Boolean)
                _multiline = value
                Dim tb = TryCast(EditControl, TextBox)
                If tb IsNot Nothing Then
                    tb.Multiline = value
                    tb.AcceptsReturn = value
                End If
            End Set
        End Property

        Public Property MaxLength As Integer
            Get
                Return _maxLength
            End Get
            Set(value As Integer)
                _maxLength = value
                Dim tb = TryCast(EditControl, TextBox)
                If tb IsNot Nothing Then tb.MaxLength = value
            End Set
        End Property

        Public Property AcceptsReturn As Boolean
            Get
                ' AcceptsReturn here is only another name for Multiline and sets it too, while the
                ' library keeps the two settings apart.
                Return Multiline
            End Get
            Set(value As Boolean)
                Multiline = value
            End Set
        End Property

        Protected Overrides Sub OnAttached()
            Dim tb = TryCast(EditControl, TextBox)
            If tb IsNot Nothing Then
                tb.Multiline = _multiline
                tb.MaxLength = _maxLength
            End If
        End Sub
    End Class

    Public Class GridSpinEditor
        Inherits BaseGridEditor
    End Class

    ''' <summary>The element of the grid's date editor: a date picker element with its drop-down calendar.</summary>
    Public Class RadDateTimeEditorElement
        Inherits RadDateTimePickerElement
    End Class

    Public Class RadDateTimeEditor
        Inherits BaseGridEditor

        Public Sub New()
            EditorElement = New RadDateTimeEditorElement()
        End Sub
    End Class

    Public Class RadCheckBoxEditor
        Inherits BaseGridEditor
    End Class

    Public Class RadDropDownListEditor
        Inherits BaseGridEditor
    End Class

End Namespace
