' Stand-in for Telerik UI for WinForms (not served by any registry): RadChat, a WinForms control with the messages above an input box.
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.ComponentModel
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports Telerik.WinControls.Localization

Namespace Telerik.WinControls.UI

    ''' <summary>The text box item of the input box.</summary>
    Public Class ChatInputTextBoxItem
        Private ReadOnly _box As TextBox

        Friend Sub New(box As TextBox)
            _box = box
        End Sub

        Public Property Multiline As Boolean
            Get
                Return _box.Multiline
            End Get
            Set(value As Boolean)
                _box.Multiline = value
                _box.AcceptsReturn = value
                _box.ScrollBars = If(value, ScrollBars.Vertical, ScrollBars.None)
            End Set
        End Property
    End Class

    ''' <summary>The input box where the user writes a message.</summary>
    Public Class ChatInputTextBoxElement
        Private ReadOnly _box As TextBox
        Private ReadOnly _owner As RadChat
        Private _minSize As Size

        Friend Sub New(owner As RadChat, box As TextBox)
            _owner = owner
            _box = box
            TextBoxItem = New ChatInputTextBoxItem(box)
        End Sub

        Public ReadOnly Property TextBoxItem As ChatInputTextBoxItem

        Public Property Font As Font
            Get
                Return _box.Font
            End Get
            Set(value As Font)
                _box.Font = value
                _owner.LayOutInput()
            End Set
        End Property

        ''' <summary>The least size of the input area.</summary>
        Public Property MinSize As Size
            Get
                Return _minSize
            End Get
            Set(value As Size)
                _minSize = value
                _owner.LayOutInput()
            End Set
        End Property

        Public Property Text As String
            Get
                Return _box.Text
            End Get
            Set(value As String)
                _box.Text = value
            End Set
        End Property
    End Class

    ''' <summary>An entry of the menu behind the input's "more" button.</summary>
    Public Class ChatMoreButtonAction
        Friend ReadOnly Run As Action

        Public Sub New(text As String, run As Action)
            Me.Text = text
            Me.Run = run
        End Sub

        Public Property Text As String
    End Class

    ''' <summary>The input area: attached files and the actions of the "more" button.</summary>
    Public Class ChatPromptInputElement
        Public ReadOnly Property AttachedFiles As New ObservableCollection(Of PromptInputAttachedFile)
        Public ReadOnly Property MoreButtonActions As New Collection(Of ChatMoreButtonAction)
    End Class

    ''' <summary>The parts of the chat the program sets up.</summary>
    Public Class RadChatElement
        Friend Sub New(input As ChatInputTextBoxElement, prompt As ChatPromptInputElement)
            InputTextBox = input
            PromptInputElement = prompt
        End Sub

        Public ReadOnly Property InputTextBox As ChatInputTextBoxElement
        Public ReadOnly Property PromptInputElement As ChatPromptInputElement
    End Class

    ''' <summary>
    ''' A chat: the messages with their authors and times above an input box with a send button and a "more" button
    ''' for attaching files. Enter (without Shift) or the send button adds the user's message and raises SendMessage.
    ''' </summary>
    Public Class RadChat
        Inherits UserControl
        Implements ISupportInitialize

        Private ReadOnly _view As New ChatMessageView(Me)
        Private ReadOnly _inputPanel As New Panel()
        Private ReadOnly _input As New TextBox()
        Private ReadOnly _placeholder As New Label()
        Private ReadOnly _moreButton As New Button()
        Private ReadOnly _sendButton As New SendButton()
        Private ReadOnly _attachments As New Label()
        Private ReadOnly _clearAttachments As New Button()
        Private ReadOnly _element As RadChatElement
        Private ReadOnly _prompt As New ChatPromptInputElement()
        Private _isMoreButtonVisible As Boolean
        Private _maxVisibleAttachments As Integer = 3
        Private _timeSeparatorInterval As TimeSpan = TimeSpan.FromHours(1)

        Public Event SendMessage As EventHandler(Of SendMessageEventArgs)

        Public Sub New()
            _element = New RadChatElement(New ChatInputTextBoxElement(Me, _input), _prompt)
            BackColor = Color.White

            _input.BorderStyle = BorderStyle.None
            AddHandler _input.KeyDown, AddressOf OnInputKeyDown
            AddHandler _input.TextChanged, Sub(s, e) UpdatePlaceholder()
            AddHandler _input.GotFocus, Sub(s, e) UpdatePlaceholder()
            AddHandler _input.LostFocus, Sub(s, e) UpdatePlaceholder()
            _placeholder.ForeColor = Color.Gray
            _placeholder.AutoSize = False
            _placeholder.BackColor = Color.White
            AddHandler _placeholder.Click, Sub(s, e) _input.Focus()
            _moreButton.Text = "+"
            _moreButton.FlatStyle = FlatStyle.Flat
            _moreButton.Visible = False
            AddHandler _moreButton.Click, AddressOf OnMoreButtonClick
            AddHandler _sendButton.Click, Sub(s, e) Send()
            _attachments.AutoSize = False
            _attachments.ForeColor = Color.DimGray
            _attachments.Visible = False
            _clearAttachments.Text = "×"
            _clearAttachments.FlatStyle = FlatStyle.Flat
            _clearAttachments.Visible = False
            AddHandler _clearAttachments.Click, Sub(s, e) _prompt.AttachedFiles.Clear()
            AddHandler _prompt.AttachedFiles.CollectionChanged, Sub(s, e) ShowAttachments()

            _inputPanel.BackColor = Color.White
            _inputPanel.Dock = DockStyle.Bottom
            _inputPanel.Controls.AddRange(New Control() {_placeholder, _input, _moreButton, _sendButton, _attachments, _clearAttachments})
            _placeholder.BringToFront()
            AddHandler _inputPanel.Layout, Sub(s, e) ArrangeInput()
            AddHandler _inputPanel.Paint, Sub(s, e) e.Graphics.DrawLine(Pens.LightGray, 0, 0, _inputPanel.Width, 0)
            _view.Dock = DockStyle.Fill
            Controls.Add(_view)
            Controls.Add(_inputPanel)

            _prompt.MoreButtonActions.Add(New ChatMoreButtonAction("Attach files", Sub() AttachFiles("")))
            _prompt.MoreButtonActions.Add(New ChatMoreButtonAction("Attach images", Sub() AttachFiles("*.png;*.jpg;*.jpeg;*.gif;*.bmp|*.png;*.jpg;*.jpeg;*.gif;*.bmp")))
            AddHandler LocalizationProvider(Of ChatLocalizationProvider).CurrentProviderChanged, AddressOf OnProviderChanged
            UpdatePlaceholder()
            LayOutInput()
        End Sub

        ''' <summary>The author of the messages the user writes here.</summary>
        Public Property Author As Author

        Public ReadOnly Property ChatElement As RadChatElement
            Get
                Return _element
            End Get
        End Property

        Public Property IsMoreButtonVisible As Boolean
            Get
                Return _isMoreButtonVisible
            End Get
            Set(value As Boolean)
                _isMoreButtonVisible = value
                _moreButton.Visible = value
                ArrangeInput()
            End Set
        End Property

        ''' <summary>How many attached files are named below the input box; more are counted.</summary>
        Public Property MaxVisibleAttachments As Integer
            Get
                Return _maxVisibleAttachments
            End Get
            Set(value As Integer)
                _maxVisibleAttachments = System.Math.Max(0, value)
                ShowAttachments()
            End Set
        End Property

        ''' <summary>A gap of at least this long between two messages shows a line with the day and time.</summary>
        Public Property TimeSeparatorInterval As TimeSpan
            Get
                Return _timeSeparatorInterval
            End Get
            Set(value As TimeSpan)
                _timeSeparatorInterval = value
                _view.Rebuild()
            End Set
        End Property

        Friend ReadOnly Property Messages As List(Of ChatMessage)
            Get
                Return _view.Messages
            End Get
        End Property

        ''' <summary>Shows a message at the end of the conversation.</summary>
        Public Sub AddMessage(message As ChatMessage)
            If message Is Nothing Then Throw New ArgumentNullException(NameOf(message))
            If InvokeRequired Then
                Invoke(New Action(Of ChatMessage)(AddressOf AddMessage), message)
                Return
            End If
            _view.Add(message)
        End Sub

        ''' <summary>
        ''' BeginInit and EndInit are empty in this stub, so property settings made between them
        ''' take effect at once; Telerik's RadChat, as a RadControl, uses this pair to hold back its
        ''' setup until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            _view.Rebuild()
            LayOutInput()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then RemoveHandler LocalizationProvider(Of ChatLocalizationProvider).CurrentProviderChanged, AddressOf OnProviderChanged
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>Sends what the user wrote: shows it and raises SendMessage.</summary>
        Friend Sub Send()
            Dim text As String = _input.Text.TrimEnd(ChrW(13), ChrW(10))
            If text.Trim() = "" AndAlso _prompt.AttachedFiles.Count = 0 Then Return
            Dim message As New ChatTextMessage(text, Author, DateTime.Now)
            _view.Add(message, _prompt.AttachedFiles.Select(Function(f) f.FileName).ToList())
            _input.Clear()
            RaiseEvent SendMessage(Me, New SendMessageEventArgs(message))
        End Sub

        Private Sub OnInputKeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Enter AndAlso Not e.Shift Then
                e.Handled = True
                e.SuppressKeyPress = True
                Send()
            End If
        End Sub

        Private Sub OnMoreButtonClick(sender As Object, e As EventArgs)
            Dim menu As New ContextMenuStrip()
            For Each a As ChatMoreButtonAction In _prompt.MoreButtonActions
                Dim action As ChatMoreButtonAction = a
                menu.Items.Add(action.Text, Nothing, Sub(s, args) action.Run?.Invoke())
            Next
            AddHandler menu.Closed, Sub(s, args) BeginInvoke(New Action(AddressOf menu.Dispose))
            menu.Show(_moreButton, New Point(0, 0), ToolStripDropDownDirection.AboveRight)
        End Sub

        Private Sub AttachFiles(filter As String)
            Using dialog As New OpenFileDialog() With {.Multiselect = True, .CheckFileExists = True}
                If filter <> "" Then dialog.Filter = filter
                If dialog.ShowDialog(FindForm()) <> DialogResult.OK Then Return
                For Each path As String In dialog.FileNames
                    Dim file As String = path
                    _prompt.AttachedFiles.Add(New PromptInputAttachedFile(IO.Path.GetFileName(file), New FileInfo(file).Length, Function() IO.File.OpenRead(file)))
                Next
            End Using
        End Sub

        Private Sub ShowAttachments()
            Dim files As ObservableCollection(Of PromptInputAttachedFile) = _prompt.AttachedFiles
            If files.Count = 0 Then
                _attachments.Text = ""
            Else
                Dim shown As String = String.Join(", ", files.Take(_maxVisibleAttachments).Select(Function(f) f.FileName))
                If files.Count > _maxVisibleAttachments Then shown &= If(shown = "", "", " ") & "+" & (files.Count - _maxVisibleAttachments).ToString()
                _attachments.Text = "• " & shown
            End If
            _attachments.Visible = files.Count > 0
            _clearAttachments.Visible = files.Count > 0
            LayOutInput()
        End Sub

        Private Sub OnProviderChanged(sender As Object, e As EventArgs)
            UpdatePlaceholder()
            _view.Rebuild()
        End Sub

        Private Sub UpdatePlaceholder()
            _placeholder.Text = LocalizationProvider(Of ChatLocalizationProvider).CurrentProvider.GetLocalizedString(ChatStringId.TypeAMessage)
            _placeholder.Font = _input.Font
            _placeholder.Visible = _input.Text = "" AndAlso Not _input.Focused
        End Sub

        ''' <summary>Sizes the input area to its least size, the input font and the attachments line.</summary>
        Friend Sub LayOutInput()
            Dim lineHeight As Integer = _input.Font.Height
            Dim height As Integer = System.Math.Max(_element.InputTextBox.MinSize.Height, lineHeight + 20)
            If _prompt.AttachedFiles.Count > 0 Then height += Font.Height + 6
            _inputPanel.Height = height
            UpdatePlaceholder()
            ArrangeInput()
        End Sub

        Private Sub ArrangeInput()
            Dim w As Integer = _inputPanel.ClientSize.Width
            Dim h As Integer = _inputPanel.ClientSize.Height
            Dim top As Integer = 6
            If _attachments.Visible Then
                Dim lineHeight As Integer = Font.Height + 4
                _clearAttachments.SetBounds(w - lineHeight - 6, top, lineHeight, lineHeight)
                _attachments.SetBounds(8, top, System.Math.Max(0, w - lineHeight - 20), lineHeight)
                top += lineHeight + 2
            End If
            Dim buttonSize As Integer = System.Math.Min(40, System.Math.Max(24, _input.Font.Height + 12))
            Dim left As Integer = 8
            If _moreButton.Visible Then
                _moreButton.SetBounds(left, h - buttonSize - 6, buttonSize, buttonSize)
                left += buttonSize + 6
            End If
            _sendButton.SetBounds(w - buttonSize - 8, h - buttonSize - 6, buttonSize, buttonSize)
            Dim inputHeight As Integer = If(_input.Multiline, System.Math.Max(_input.Font.Height, h - top - 6), _input.PreferredHeight)
            Dim inputTop As Integer = If(_input.Multiline, top, h - buttonSize - 6 + (buttonSize - inputHeight) \ 2)
            _input.SetBounds(left, inputTop, System.Math.Max(10, w - left - buttonSize - 16), inputHeight)
            _placeholder.SetBounds(_input.Left + 2, _input.Top, System.Math.Max(10, _input.Width - 4), _input.Font.Height + 4)
        End Sub

        ''' <summary>The round send button with an arrow.</summary>
        Private Class SendButton
            Inherits Control

            Public Sub New()
                SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
                Cursor = Cursors.Hand
                BackColor = Color.White
            End Sub

            Protected Overrides Sub OnPaint(e As PaintEventArgs)
                e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                Dim r As New Rectangle(1, 1, Width - 3, Height - 3)
                Using b As New SolidBrush(Color.FromArgb(40, 120, 200))
                    e.Graphics.FillEllipse(b, r)
                End Using
                Dim cx As Single = Width / 2.0F, cy As Single = Height / 2.0F, s As Single = Width / 5.0F
                e.Graphics.FillPolygon(Brushes.White, {New PointF(cx - s, cy - s), New PointF(cx + s * 1.2F, cy), New PointF(cx - s, cy + s), New PointF(cx - s * 0.4F, cy)})
            End Sub
        End Class
    End Class

End Namespace
