' Stand-in for Telerik UI for WinForms (not served by any registry): RadMessageBox.
' The overloads of MessageBox.Show with a WinForms dialog whose button texts come from the
' current RadMessageLocalizationProvider; the result is the WinForms DialogResult.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Telerik.WinControls

    ''' <summary>
    ''' Shows a modal WinForms dialog in place of Telerik's message box. Every Show overload fills
    ''' in defaults and passes to ShowCore. ShowCore sets the caption, text, icon, button set,
    ''' default button and reading direction, then calls Prepare and finally ShowDialog. The dialog
    ''' is centred on the parent when one is given, otherwise on the screen. Prepare must run after
    ''' those settings because it reads them to build the localized buttons, choose the accept and
    ''' cancel buttons and size the form around the measured text. The value returned is the
    ''' DialogResult of the button that closed the form.
    ''' </summary>
    Public Enum RadMessageIcon
        None = 0
        Info = 64
        Question = 32
        Exclamation = 48
        [Error] = 16
    End Enum

    ''' <summary>The dialog RadMessageBox shows: icon, text and the buttons asked for.</summary>
    Public Class RadMessageBoxForm
        Inherits Form

        Private ReadOnly _text As New Label()
        Private ReadOnly _icon As New PictureBox()
        Private ReadOnly _buttons As New FlowLayoutPanel()

        Public Sub New()
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            KeyPreview = True
            Font = New Font("Segoe UI", 9.75F)
            _icon.SizeMode = PictureBoxSizeMode.CenterImage
            _icon.Size = New Size(40, 40)
            _icon.Location = New Point(14, 16)
            _text.AutoSize = False
            _buttons.FlowDirection = FlowDirection.RightToLeft
            _buttons.Dock = DockStyle.Bottom
            _buttons.Padding = New Padding(8)
            _buttons.Height = 48
            Controls.Add(_text)
            Controls.Add(_icon)
            Controls.Add(_buttons)
        End Sub

        Public Property MessageText As String
            Get
                Return _text.Text
            End Get
            Set(value As String)
                _text.Text = If(value, "")
            End Set
        End Property

        Public Property MessageIcon As RadMessageIcon
        Public Property ButtonsConfiguration As MessageBoxButtons
        Public Property DefaultButton As MessageBoxDefaultButton
        Public Property ThemeName As String = ""

        ''' <summary>Builds buttons and layout from the settings and the current provider.</summary>
        Friend Sub Prepare()
            Dim p = Localization.LocalizationProvider(Of RadMessageLocalizationProvider).CurrentProvider
            Dim results As New List(Of Tuple(Of String, DialogResult))
            Select Case ButtonsConfiguration
                Case MessageBoxButtons.OK
                    results.Add(Tuple.Create(RadMessageStringID.OKButton, DialogResult.OK))
                Case MessageBoxButtons.OKCancel
                    results.Add(Tuple.Create(RadMessageStringID.OKButton, DialogResult.OK))
                    results.Add(Tuple.Create(RadMessageStringID.CancelButton, DialogResult.Cancel))
                Case MessageBoxButtons.AbortRetryIgnore
                    results.Add(Tuple.Create(RadMessageStringID.AbortButton, DialogResult.Abort))
                    results.Add(Tuple.Create(RadMessageStringID.RetryButton, DialogResult.Retry))
                    results.Add(Tuple.Create(RadMessageStringID.IgnoreButton, DialogResult.Ignore))
                Case MessageBoxButtons.YesNoCancel
                    results.Add(Tuple.Create(RadMessageStringID.YesButton, DialogResult.Yes))
                    results.Add(Tuple.Create(RadMessageStringID.NoButton, DialogResult.No))
                    results.Add(Tuple.Create(RadMessageStringID.CancelButton, DialogResult.Cancel))
                Case MessageBoxButtons.YesNo
                    results.Add(Tuple.Create(RadMessageStringID.YesButton, DialogResult.Yes))
                    results.Add(Tuple.Create(RadMessageStringID.NoButton, DialogResult.No))
                Case MessageBoxButtons.RetryCancel
                    results.Add(Tuple.Create(RadMessageStringID.RetryButton, DialogResult.Retry))
                    results.Add(Tuple.Create(RadMessageStringID.CancelButton, DialogResult.Cancel))
            End Select

            Dim made As New List(Of Button)
            For Each r In results
                Dim b As New Button() With {.Text = p.GetLocalizedString(r.Item1), .DialogResult = r.Item2, .AutoSize = True, .MinimumSize = New Size(88, 28)}
                made.Add(b)
                If r.Item2 = DialogResult.Cancel OrElse (results.Count = 1) Then CancelButton = b
            Next
            If ButtonsConfiguration = MessageBoxButtons.YesNo AndAlso CancelButton Is Nothing Then ControlBox = False
            For i = made.Count - 1 To 0 Step -1
                _buttons.Controls.Add(made(i))
            Next
            Dim def = 0
            Select Case DefaultButton
                Case MessageBoxDefaultButton.Button2 : def = 1
                Case MessageBoxDefaultButton.Button3 : def = 2
            End Select
            If made.Count > 0 Then
                Dim d = made(Math.Min(def, made.Count - 1))
                AcceptButton = d
                ActiveControl = d
            End If

            Select Case MessageIcon
                Case RadMessageIcon.Info : _icon.Image = SystemIcons.Information.ToBitmap()
                Case RadMessageIcon.Question : _icon.Image = SystemIcons.Question.ToBitmap()
                Case RadMessageIcon.Exclamation : _icon.Image = SystemIcons.Warning.ToBitmap()
                Case RadMessageIcon.Error : _icon.Image = SystemIcons.Error.ToBitmap()
            End Select
            Dim hasIcon = _icon.Image IsNot Nothing
            _icon.Visible = hasIcon

            Dim left = If(hasIcon, 66, 18)
            Dim measured As Size
            Using g = CreateGraphics()
                measured = Size.Ceiling(g.MeasureString(_text.Text, _text.Font, 560))
            End Using
            _text.Location = New Point(left, 18)
            _text.Size = New Size(Math.Max(measured.Width + 8, 120), Math.Max(measured.Height + 4, 40))
            Dim buttonsWidth = made.Sum(Function(b) Math.Max(b.PreferredSize.Width, 88) + 8) + 24
            Dim w = Math.Max(left + _text.Width + 24, Math.Max(buttonsWidth, 260))
            ClientSize = New Size(w, _text.Bottom + 16 + _buttons.Height)
        End Sub
    End Class

    ''' <summary>Telerik's message box: shows a dialog and returns the button the user chose.</summary>
    Public NotInheritable Class RadMessageBox

        Private Sub New()
        End Sub

        ''' <summary>The theme of the dialog; carries no looks here.</summary>
        Public Shared Property ThemeName As String = ""

        Public Shared Sub SetThemeName(themeName As String)
            RadMessageBox.ThemeName = themeName
        End Sub

        Public Shared Function Show(text As String) As DialogResult
            Return ShowCore(Nothing, text, "", MessageBoxButtons.OK, RadMessageIcon.None, MessageBoxDefaultButton.Button1)
        End Function

        Public Shared Function Show(text As String, caption As String) As DialogResult
            Return ShowCore(Nothing, text, caption, MessageBoxButtons.OK, RadMessageIcon.None, MessageBoxDefaultButton.Button1)
        End Function

        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons) As DialogResult
            Return ShowCore(Nothing, text, caption, buttons, RadMessageIcon.None, MessageBoxDefaultButton.Button1)
        End Function

        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As RadMessageIcon) As DialogResult
            Return ShowCore(Nothing, text, caption, buttons, icon, MessageBoxDefaultButton.Button1)
        End Function

        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As RadMessageIcon, defaultButton As MessageBoxDefaultButton) As DialogResult
            Return ShowCore(Nothing, text, caption, buttons, icon, defaultButton)
        End Function

        Public Shared Function Show(parent As IWin32Window, text As String) As DialogResult
            Return ShowCore(parent, text, "", MessageBoxButtons.OK, RadMessageIcon.None, MessageBoxDefaultButton.Button1)
        End Function

        Public Shared Function Show(parent As IWin32Window, text As String, caption As String) As DialogResult
            Return ShowCore(parent, text, caption, MessageBoxButtons.OK, RadMessageIcon.None, MessageBoxDefaultButton.Button1)
        End Function

        Public Shared Function Show(parent As IWin32Window, text As String, caption As String, buttons As MessageBoxButtons) As DialogResult
            Return ShowCore(parent, text, caption, buttons, RadMessageIcon.None, MessageBoxDefaultButton.Button1)
        End Function

        Public Shared Function Show(parent As IWin32Window, text As String, caption As String, buttons As MessageBoxButtons, icon As RadMessageIcon) As DialogResult
            Return ShowCore(parent, text, caption, buttons, icon, MessageBoxDefaultButton.Button1)
        End Function

        Public Shared Function Show(parent As IWin32Window, text As String, caption As String, buttons As MessageBoxButtons, icon As RadMessageIcon, defaultButton As MessageBoxDefaultButton) As DialogResult
            Return ShowCore(parent, text, caption, buttons, icon, defaultButton)
        End Function

        Public Shared Function Show(parent As IWin32Window, text As String, caption As String, buttons As MessageBoxButtons, icon As RadMessageIcon, defaultButton As MessageBoxDefaultButton, rtl As RightToLeft) As DialogResult
            Return ShowCore(parent, text, caption, buttons, icon, defaultButton, rtl)
        End Function

        Private Shared Function ShowCore(parent As IWin32Window, text As String, caption As String, buttons As MessageBoxButtons, icon As RadMessageIcon, defaultButton As MessageBoxDefaultButton, Optional rtl As RightToLeft = RightToLeft.No) As DialogResult
            Using f As New RadMessageBoxForm()
                f.Text = If(caption, "")
                f.MessageText = text
                f.MessageIcon = icon
                f.ButtonsConfiguration = buttons
                f.DefaultButton = defaultButton
                f.ThemeName = ThemeName
                f.RightToLeft = rtl
                f.Prepare()
                If parent IsNot Nothing Then
                    f.StartPosition = FormStartPosition.CenterParent
                    Return f.ShowDialog(parent)
                End If
                f.StartPosition = FormStartPosition.CenterScreen
                Return f.ShowDialog()
            End Using
        End Function
    End Class

End Namespace
