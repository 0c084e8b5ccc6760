' Stand-in for Telerik UI for WinForms (not served by any registry): the message list of RadChat, drawn with GDI+.
Imports System.Drawing
Imports System.Windows.Forms
Imports Telerik.WinControls.Localization

Namespace Telerik.WinControls.UI

    ''' <summary>
    ''' The conversation: each message as a bubble with its author and time, the user's own on the right, and a line
    ''' with the day and time where the gap to the message before reaches the chat's TimeSeparatorInterval.
    ''' </summary>
    Friend Class ChatMessageView
        Inherits ScrollableControl

        Private Const Pad As Integer = 10
        Private ReadOnly _chat As RadChat
        Private ReadOnly _attachments As New Dictionary(Of ChatMessage, List(Of String))
        Private ReadOnly _rows As New List(Of Row)

        Friend ReadOnly Messages As New List(Of ChatMessage)

        Private Class Row
            Public Message As ChatMessage
            Public Separator As String
            Public Bounds As Rectangle
            Public Bubble As Rectangle
            Public Text As String
        End Class

        Public Sub New(chat As RadChat)
            _chat = chat
            AutoScroll = True
            BackColor = Color.White
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Sub Add(message As ChatMessage, Optional attachments As List(Of String) = Nothing)
            Messages.Add(message)
            If attachments IsNot Nothing AndAlso attachments.Count > 0 Then _attachments(message) = attachments
            Rebuild()
            AutoScrollPosition = New Point(0, AutoScrollMinSize.Height)
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            Rebuild()
        End Sub

        ''' <summary>Lays the messages out for the current width.</summary>
        Public Sub Rebuild()
            _rows.Clear()
            Dim width As Integer = System.Math.Max(100, ClientSize.Width - If(VerticalScroll.Visible, 0, SystemInformation.VerticalScrollBarWidth))
            Dim y As Integer = Pad
            Dim previous As ChatMessage = Nothing
            Using small As Font = SmallFont()
                For Each m As ChatMessage In Messages
                    If previous Is Nothing OrElse (_chat.TimeSeparatorInterval > TimeSpan.Zero AndAlso m.TimeStamp - previous.TimeStamp >= _chat.TimeSeparatorInterval) Then
                        Dim sepHeight As Integer = small.Height + Pad
                        _rows.Add(New Row With {.Separator = SeparatorText(m.TimeStamp), .Bounds = New Rectangle(0, y, width, sepHeight)})
                        y += sepHeight
                    End If
                    ' A message that is not a ChatTextMessage shows only its attachment names, or
                    ' an empty bubble, in this stub; Telerik's RadChat also renders other message
                    ' kinds such as media messages and cards.
                    Dim text As String = MessageText(m)
                    Dim maxWidth As Integer = System.Math.Max(60, CInt(width * 0.7))
                    Dim size As Size = TextRenderer.MeasureText(If(text = "", " ", text), Font, New Size(maxWidth - 2 * Pad, 0), TextFormatFlags.WordBreak Or TextFormatFlags.TextBoxControl)
                    Dim bubbleWidth As Integer = System.Math.Min(maxWidth, size.Width + 2 * Pad)
                    Dim bubbleHeight As Integer = size.Height + Pad
                    Dim mine As Boolean = IsOwn(m)
                    Dim x As Integer = If(mine, width - Pad - bubbleWidth, Pad)
                    Dim headerHeight As Integer = small.Height + 2
                    Dim bubble As New Rectangle(x, y + headerHeight, bubbleWidth, bubbleHeight)
                    _rows.Add(New Row With {.Message = m, .Text = text, .Bounds = New Rectangle(0, y, width, headerHeight + bubbleHeight), .Bubble = bubble})
                    y += headerHeight + bubbleHeight + Pad
                    previous = m
                Next
            End Using
            AutoScrollMinSize = New Size(0, y)
            Invalidate()
        End Sub

        Private Function IsOwn(m As ChatMessage) As Boolean
            Dim me_ As Author = _chat.Author
            If me_ Is Nothing OrElse m.Author Is Nothing Then Return False
            Return m.Author Is me_ OrElse m.Author.Name = me_.Name
        End Function

        Private Function MessageText(m As ChatMessage) As String
            Dim text As String = If(TypeOf m Is ChatTextMessage, DirectCast(m, ChatTextMessage).Message, "")
            Dim files As List(Of String) = Nothing
            If _attachments.TryGetValue(m, files) Then
                text = If(text = "", "", text & Environment.NewLine) & String.Join(Environment.NewLine, files.Select(Function(f) "• " & f))
            End If
            Return text
        End Function

        Private Shared Function SeparatorText(time As DateTime) As String
            Dim p As ChatLocalizationProvider = LocalizationProvider(Of ChatLocalizationProvider).CurrentProvider
            Dim day As String
            If time.Date = DateTime.Today Then
                day = p.GetLocalizedString(ChatStringId.TodayStamp)
            ElseIf time.Date = DateTime.Today.AddDays(-1) Then
                day = p.GetLocalizedString(ChatStringId.YesterdayStamp)
            Else
                day = time.ToShortDateString()
            End If
            Return day & " " & time.ToShortTimeString()
        End Function

        Private Function SmallFont() As Font
            Return New Font(Font.FontFamily, System.Math.Max(6.0F, Font.Size * 0.75F))
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            g.TranslateTransform(AutoScrollPosition.X, AutoScrollPosition.Y)
            Using small As Font = SmallFont(), ownBrush As New SolidBrush(Color.FromArgb(40, 120, 200)), otherBrush As New SolidBrush(Color.FromArgb(238, 238, 238)), linePen As New Pen(Color.Gainsboro)
                For Each r As Row In _rows
                    If r.Separator IsNot Nothing Then
                        Dim size As Size = TextRenderer.MeasureText(r.Separator, small)
                        Dim cy As Integer = r.Bounds.Y + r.Bounds.Height \ 2
                        Dim cx As Integer = r.Bounds.Width \ 2
                        g.DrawLine(linePen, Pad, cy, cx - size.Width \ 2 - Pad, cy)
                        g.DrawLine(linePen, cx + size.Width \ 2 + Pad, cy, r.Bounds.Width - Pad, cy)
                        TextRenderer.DrawText(g, r.Separator, small, New Point(cx - size.Width \ 2, cy - size.Height \ 2), Color.Gray, TextFormatFlags.PreserveGraphicsTranslateTransform)
                        Continue For
                    End If
                    Dim mine As Boolean = IsOwn(r.Message)
                    ' Author.Avatar is never drawn in this stub, only the name and time above the
                    ' bubble; Telerik's RadChat shows the author's avatar next to their messages.
                    Dim header As String = If(r.Message.Author?.Name, "") & "  " & r.Message.TimeStamp.ToShortTimeString()
                    Dim headerSize As Size = TextRenderer.MeasureText(header, small)
                    Dim hx As Integer = If(mine, r.Bubble.Right - headerSize.Width, r.Bubble.X)
                    TextRenderer.DrawText(g, header, small, New Point(hx, r.Bounds.Y), Color.Gray, TextFormatFlags.PreserveGraphicsTranslateTransform)
                    Using path As Drawing2D.GraphicsPath = RoundRect(r.Bubble, 8)
                        g.FillPath(If(mine, ownBrush, otherBrush), path)
                    End Using
                    Dim textRect As New Rectangle(r.Bubble.X + Pad, r.Bubble.Y + Pad \ 2, r.Bubble.Width - 2 * Pad, r.Bubble.Height - Pad \ 2)
                    TextRenderer.DrawText(g, r.Text, Font, textRect, If(mine, Color.White, Color.Black), TextFormatFlags.WordBreak Or TextFormatFlags.TextBoxControl Or TextFormatFlags.PreserveGraphicsTranslateTransform)
                Next
            End Using
        End Sub

        Private Shared Function RoundRect(r As Rectangle, radius As Integer) As Drawing2D.GraphicsPath
            Dim d As Integer = System.Math.Min(radius * 2, System.Math.Min(r.Width, r.Height))
            Dim path As New Drawing2D.GraphicsPath()
            If d <= 0 Then
                path.AddRectangle(r)
                Return path
            End If
            path.AddArc(r.X, r.Y, d, d, 180, 90)
            path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
            path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
            path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
            path.CloseFigure()
            Return path
        End Function
    End Class

End Namespace
