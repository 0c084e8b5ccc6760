' Stand-in for Telerik UI for WinForms (not served by any registry): the main elements of the controls.
' Each control's first element stands for the control itself: its Text is the control's Text.
Imports System.Drawing
Imports System.Windows.Forms
Imports Telerik.WinControls.Primitives

Namespace Telerik.WinControls.UI

    ''' <summary>The element of a button: fill, text part and border.</summary>
    Public Class RadButtonElement
        Inherits RadItem

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Public Sub New(owner As Control)
            OwnerControl = owner
            ButtonFillElement = AddChild(New FillPrimitive())
            TextElement = AddChild(New RadItem() With {.OwnerControl = owner})
            BorderElement = AddChild(New BorderPrimitive())
        End Sub

        Public ReadOnly Property ButtonFillElement As FillPrimitive
        Public ReadOnly Property TextElement As RadItem
        Public ReadOnly Property BorderElement As BorderPrimitive

        Protected Overrides Function CreateHostItem() As ToolStripItem
            Return New ToolStripButton()
        End Function
    End Class

    ''' <summary>The element of a label.</summary>
    Public Class RadLabelElement
        Inherits RadItem

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Public Sub New(owner As Control)
            OwnerControl = owner
            LabelFill = AddChild(New FillPrimitive())
            LabelText = AddChild(New TextPrimitive() With {.OwnerControl = owner})
            LabelBorder = AddChild(New BorderPrimitive())
        End Sub

        Public ReadOnly Property LabelFill As FillPrimitive
        Public ReadOnly Property LabelText As TextPrimitive
        Public ReadOnly Property LabelBorder As BorderPrimitive

        Protected Overrides Function CreateHostItem() As ToolStripItem
            Return New ToolStripLabel()
        End Function
    End Class

    ''' <summary>The inner text box item of a text box element.</summary>
    Public Class RadTextBoxItem
        Inherits RadItem

        ''' <summary>
        ''' Multiline, MaxLength, ReadOnly and PasswordChar are only stored in this stub and reach
        ''' no text box, while Telerik's item hands them on to the text box it hosts.
        ''' </summary>
        Public Property Multiline As Boolean
        Public Property MaxLength As Integer = 32767
        Public Property [ReadOnly] As Boolean
        Public Property PasswordChar As Char
        Public Property NullText As String
            Get
                Return GetProp("NullText", "")
            End Get
            Set(value As String)
                SetProp("NullText", If(value, ""))
            End Set
        End Property
    End Class

    ''' <summary>The element of a text box: fill, border and the text box item.</summary>
    Public Class RadTextBoxElement
        Inherits RadItem

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Public Sub New(owner As Control)
            OwnerControl = owner
            Fill = AddChild(New FillPrimitive())
            TextBoxItem = AddChild(New RadTextBoxItem() With {.OwnerControl = owner})
            Border = AddChild(New BorderPrimitive())
        End Sub

        Public ReadOnly Property Fill As FillPrimitive
        Public ReadOnly Property TextBoxItem As RadTextBoxItem
        Public ReadOnly Property Border As BorderPrimitive
    End Class

    ''' <summary>The element of a panel: fill, border and text.</summary>
    Public Class RadPanelElement
        Inherits RadItem

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Public Sub New(owner As Control)
            OwnerControl = owner
            PanelFill = AddChild(New FillPrimitive())
            PanelBorder = AddChild(New BorderPrimitive())
            PanelText = AddChild(New TextPrimitive() With {.OwnerControl = owner})
        End Sub

        Public ReadOnly Property PanelFill As FillPrimitive
        Public ReadOnly Property PanelBorder As BorderPrimitive
        Public ReadOnly Property PanelText As TextPrimitive
    End Class

    ''' <summary>The element of a check box or radio button.</summary>
    Public Class RadToggleButtonElement
        Inherits RadButtonElement

        Public Sub New()
        End Sub

        Public Sub New(owner As Control)
            MyBase.New(owner)
        End Sub
    End Class

    Public Class RadCheckBoxElement
        Inherits RadToggleButtonElement

        Public Sub New()
        End Sub

        Public Sub New(owner As Control)
            MyBase.New(owner)
        End Sub
    End Class

    Public Class RadRadioButtonElement
        Inherits RadToggleButtonElement

        Public Sub New()
        End Sub

        Public Sub New(owner As Control)
            MyBase.New(owner)
        End Sub
    End Class

    ''' <summary>The element of a progress bar.</summary>
    Public Class RadProgressBarElement
        Inherits RadItem

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Public Sub New(owner As Control)
            OwnerControl = owner
            IndicatorElement1 = AddChild(New FillPrimitive())
            IndicatorElement2 = AddChild(New FillPrimitive())
            CommonFill = AddChild(New FillPrimitive())
        End Sub

        Public ReadOnly Property IndicatorElement1 As FillPrimitive
        Public ReadOnly Property IndicatorElement2 As FillPrimitive
        Public ReadOnly Property CommonFill As FillPrimitive
    End Class

    ''' <summary>The element of a picture box.</summary>
    Public Class RadPictureBoxElement
        Inherits RadItem

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Public Sub New(owner As Control)
            OwnerControl = owner
        End Sub
    End Class

End Namespace
