' Stand-in for Telerik UI for WinForms RichTextEditor (not served by any registry): the document model, kept as an OpenXml word document.
' Text positions are offsets into the document's plain text: the runs' text, a tab or a line break as one character,
' and one character ("\n") at the end of each paragraph.
Imports System.IO
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports W = DocumentFormat.OpenXml.Wordprocessing

Namespace Telerik.WinForms.Documents.Model

    Public Enum DocumentLayoutMode
        Flow = 0
        Paged = 1
        FlowNoWrap = 2
    End Enum

    ''' <summary>A size in single precision, as the editor's zoom takes it.</summary>
    Public Structure SizeF
        Public Sub New(width As Single, height As Single)
            Me.Width = width
            Me.Height = height
        End Sub

        Public Property Width As Single
        Public Property Height As Single
    End Structure

    Public Class RadDocument
        Implements IDisposable

        Private _stream As MemoryStream
        Private _word As WordprocessingDocument
        Private _segments As List(Of TextSegment)
        Private _text As String
        Private ReadOnly _tracked As New List(Of Telerik.WinForms.Documents.DocumentPosition)

        ''' <summary>An empty A4 document with one paragraph.</summary>
        Public Sub New()
            Using ms As New MemoryStream()
                Using w = WordprocessingDocument.Create(ms, WordprocessingDocumentType.Document)
                    Dim main = w.AddMainDocumentPart()
                    main.Document = New W.Document(New W.Body(New W.Paragraph(),
                        New W.SectionProperties(New W.PageSize With {.Width = 11906UI, .Height = 16838UI},
                                                New W.PageMargin With {.Top = 1417, .Bottom = 1134, .Left = 1417UI, .Right = 1417UI, .Header = 708UI, .Footer = 708UI, .Gutter = 0UI})))
                End Using
                Load(ms.ToArray())
            End Using
            IsEmptyTemplate = True
        End Sub

        Friend Sub New(package As Byte())
            Load(package)
        End Sub

        Private Sub Load(package As Byte())
            _word?.Dispose()
            _stream = New MemoryStream()
            _stream.Write(package, 0, package.Length)
            _stream.Position = 0
            _word = WordprocessingDocument.Open(_stream, True)
            If _word.MainDocumentPart Is Nothing Then Throw New InvalidDataException("The document has no main part.")
            If _word.MainDocumentPart.Document.Body Is Nothing Then _word.MainDocumentPart.Document.AppendChild(New W.Body(New W.Paragraph()))
            _Selection = New Telerik.WinForms.Documents.Selection.DocumentSelection(Me)
            Changed()
            Dim size = PageSize()
            _SectionDefaultPageSize = New Telerik.WinControls.RichTextEditor.UI.Size(size.Width, size.Height)
        End Sub

        ''' <summary>True for a document made with New() that nothing has been put into yet.</summary>
        Friend Property IsEmptyTemplate As Boolean

        ''' <summary>Replaces the whole content with a copy of another document's package.</summary>
        Friend Sub ReplaceWith(package As Byte())
            Load(package)
            IsEmptyTemplate = False
        End Sub

        Public ReadOnly Property Selection As Telerik.WinForms.Documents.Selection.DocumentSelection
        ''' <summary>
        ''' The mode is only stored here. The plain layout behind DocumentLayoutBox splits the text
        ''' into pages whatever the mode, while Telerik's Flow and FlowNoWrap modes lay the document
        ''' out without pages.
        ''' </summary>
        Public Property LayoutMode As DocumentLayoutMode = DocumentLayoutMode.Paged
        ''' <summary>Page size in device-independent pixels (1/96 inch), read from the last section.</summary>
        Public Property SectionDefaultPageSize As Telerik.WinControls.RichTextEditor.UI.Size

        ''' <summary>The page layout of the plain text: one section box per page.</summary>
        Public ReadOnly Property DocumentLayoutBox As Telerik.WinForms.Documents.Layout.DocumentLayoutBox
            Get
                ' A new box tree is built by a full plain-text page layout on every read, so two
                ' reads never return the same object. Telerik's RadDocument instead keeps one
                ' layout box that its own layout passes update.
                Return New Telerik.WinForms.Documents.Layout.DocumentLayoutBox(Telerik.WinForms.Documents.Layout.PlainLayout.Pages(Me).Count)
            End Get
        End Property

        Friend ReadOnly Property Word As WordprocessingDocument
            Get
                Return _word
            End Get
        End Property

        Friend ReadOnly Property Body As W.Body
            Get
                Return _word.MainDocumentPart.Document.Body
            End Get
        End Property

        ''' <summary>The document's package as .docx bytes.</summary>
        Friend Function Save() As Byte()
            Using ms As New MemoryStream()
                Using copy = _word.Clone(ms)
                End Using
                Return ms.ToArray()
            End Using
        End Function

        ''' <summary>Page size and margins in points, from the last section's properties (A4 with 2.5 cm margins when missing).</summary>
        Friend Function PageSize() As System.Drawing.SizeF
            Dim sect = Body.Elements(Of W.SectionProperties)().LastOrDefault()
            Dim size = sect?.GetFirstChild(Of W.PageSize)()
            Dim w = If(size?.Width IsNot Nothing, CDbl(size.Width.Value), 11906.0) / 20
            Dim h = If(size?.Height IsNot Nothing, CDbl(size.Height.Value), 16838.0) / 20
            Return New System.Drawing.SizeF(CSng(w * 96 / 72), CSng(h * 96 / 72))
        End Function

        Friend Function Margins() As System.Windows.Forms.Padding
            Dim sect = Body.Elements(Of W.SectionProperties)().LastOrDefault()
            Dim m = sect?.GetFirstChild(Of W.PageMargin)()
            Dim toPt = Function(v As Double) CInt(v / 20)
            Return New System.Windows.Forms.Padding(
                If(m?.Left IsNot Nothing, toPt(m.Left.Value), 71), If(m?.Top IsNot Nothing, toPt(System.Math.Abs(m.Top.Value)), 71),
                If(m?.Right IsNot Nothing, toPt(m.Right.Value), 71), If(m?.Bottom IsNot Nothing, toPt(System.Math.Abs(m.Bottom.Value)), 57))
        End Function

        '--- plain text and editing -------------------------------------------------------------

        ''' <summary>The document's plain text (see the note at the top of this file).</summary>
        Friend ReadOnly Property Text As String
            Get
                EnsureSegments()
                Return _text
            End Get
        End Property

        Friend ReadOnly Property Segments As List(Of TextSegment)
            Get
                EnsureSegments()
                Return _segments
            End Get
        End Property

        ''' <summary>Raised after every change of the content.</summary>
        Friend Event ContentChanged As EventHandler

        Friend Sub Changed()
            _segments = Nothing
            _text = Nothing
            RaiseEvent ContentChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub EnsureSegments()
            If _segments IsNot Nothing Then Return
            _segments = New List(Of TextSegment)
            Dim sb As New System.Text.StringBuilder()
            Walk(Body, sb, Nothing)
            _text = sb.ToString()
        End Sub

        Private Sub Walk(e As OpenXmlElement, sb As System.Text.StringBuilder, paragraph As W.Paragraph)
            For Each child In e.ChildElements
                If TypeOf child Is W.Paragraph Then
                    Walk(child, sb, CType(child, W.Paragraph))
                    Add(sb, child, CType(child, W.Paragraph), SegmentKind.ParagraphEnd, vbLf)
                ElseIf TypeOf child Is W.Text Then
                    Add(sb, child, paragraph, SegmentKind.Text, CType(child, W.Text).Text)
                ElseIf TypeOf child Is W.TabChar Then
                    Add(sb, child, paragraph, SegmentKind.Single, vbTab)
                ElseIf TypeOf child Is W.Break OrElse TypeOf child Is W.CarriageReturn Then
                    Add(sb, child, paragraph, SegmentKind.Single, vbLf)
                ElseIf TypeOf child Is W.DeletedText OrElse TypeOf child Is W.FieldCode OrElse TypeOf child Is W.ParagraphProperties OrElse TypeOf child Is W.SectionProperties Then
                    ' no text of their own
                Else
                    Walk(child, sb, paragraph)
                End If
            Next
        End Sub

        Private Sub Add(sb As System.Text.StringBuilder, node As OpenXmlElement, paragraph As W.Paragraph, kind As SegmentKind, value As String)
            _segments.Add(New TextSegment With {.Start = sb.Length, .Length = value.Length, .Node = node, .Paragraph = paragraph, .Kind = kind})
            sb.Append(value)
        End Sub

        Friend Sub Track(position As Telerik.WinForms.Documents.DocumentPosition)
            If Not _tracked.Contains(position) Then _tracked.Add(position)
        End Sub

        Friend Sub Untrack(position As Telerik.WinForms.Documents.DocumentPosition)
            _tracked.Remove(position)
        End Sub

        ''' <summary>Replaces the text between two offsets; a line break in the new text becomes a line break in its run.</summary>
        Friend Sub ReplaceRange(start As Integer, [end] As Integer, value As String)
            Dim length = Text.Length
            start = System.Math.Max(0, System.Math.Min(start, length))
            [end] = System.Math.Max(start, System.Math.Min([end], length))
            value = If(value, "").Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)

            ' The text node the new text goes into: the first one the range touches, else the one at the start.
            Dim anchor As W.Text = Nothing
            Dim anchorIndex = 0
            For Each s In Segments
                If s.Kind = SegmentKind.Text AndAlso s.Start <= start AndAlso start <= s.Start + s.Length AndAlso
                   (s.Start + s.Length > start OrElse [end] = start) Then
                    anchor = CType(s.Node, W.Text)
                    anchorIndex = start - s.Start
                    Exit For
                End If
            Next
            Dim marker As TextSegment = Nothing
            If anchor Is Nothing Then marker = Segments.FirstOrDefault(Function(s) s.Start + s.Length > start OrElse s.Start = start)

            If [end] > start Then Delete(start, [end])
            If value.Length > 0 Then
                If anchor Is Nothing Then anchor = NewTextAt(marker)
                InsertInto(anchor, anchorIndex, value)
            End If
            IsEmptyTemplate = False
            Dim delta = value.Length - ([end] - start)
            For Each p In _tracked.ToArray()
                If p.Offset >= [end] Then
                    p.Offset += delta
                ElseIf p.Offset > start Then
                    p.Offset = start
                End If
            Next
            Changed()
        End Sub

        Private Sub Delete(start As Integer, [end] As Integer)
            Dim touched = Segments.Where(Function(s) s.Start < [end] AndAlso s.Start + s.Length > start).Reverse().ToList()
            For Each s In touched
                Select Case s.Kind
                    Case SegmentKind.Text
                        Dim t = CType(s.Node, W.Text)
                        Dim from = System.Math.Max(start, s.Start) - s.Start
                        Dim upTo = System.Math.Min([end], s.Start + s.Length) - s.Start
                        t.Text = t.Text.Remove(from, upTo - from)
                        t.Space = SpaceProcessingModeValues.Preserve
                    Case SegmentKind.Single
                        s.Node.Remove()
                    Case SegmentKind.ParagraphEnd
                        Dim nextParagraph = TryCast(s.Paragraph.NextSibling(), W.Paragraph)
                        If nextParagraph IsNot Nothing Then
                            For Each c In nextParagraph.ChildElements.Where(Function(x) Not TypeOf x Is W.ParagraphProperties).ToList()
                                c.Remove()
                                s.Paragraph.AppendChild(c)
                            Next
                            nextParagraph.Remove()
                        End If
                End Select
            Next
        End Sub

        ''' <summary>A new text node where no text node is: before a tab or break, or at the end of a paragraph.</summary>
        Private Function NewTextAt(marker As TextSegment) As W.Text
            Dim t As New W.Text() With {.Space = SpaceProcessingModeValues.Preserve}
            If marker Is Nothing Then
                Dim p = Body.Elements(Of W.Paragraph)().LastOrDefault()
                If p Is Nothing Then p = Body.InsertAt(New W.Paragraph(), 0)
                p.AppendChild(New W.Run(t))
            ElseIf marker.Kind = SegmentKind.Single AndAlso marker.Node.Parent IsNot Nothing Then
                marker.Node.InsertBeforeSelf(t)
            Else
                Dim paragraph = If(marker.Paragraph IsNot Nothing AndAlso marker.Paragraph.Parent IsNot Nothing, marker.Paragraph, Body.Descendants(Of W.Paragraph)().Last())
                Dim lastRun = paragraph.Elements(Of W.Run)().LastOrDefault()
                Dim run As New W.Run()
                If lastRun?.RunProperties IsNot Nothing Then run.AppendChild(CType(lastRun.RunProperties.CloneNode(True), W.RunProperties))
                run.AppendChild(t)
                paragraph.AppendChild(run)
            End If
            Return t
        End Function

        Private Shared Sub InsertInto(node As W.Text, index As Integer, value As String)
            Dim before = node.Text.Substring(0, System.Math.Min(index, node.Text.Length))
            Dim after = node.Text.Substring(before.Length)
            Dim lines = value.Split(ChrW(10))
            node.Text = before & lines(0)
            node.Space = SpaceProcessingModeValues.Preserve
            Dim last As OpenXmlElement = node
            Dim lastText = node
            For i = 1 To lines.Length - 1
                Dim br As New W.Break()
                last.InsertAfterSelf(br)
                lastText = New W.Text(lines(i)) With {.Space = SpaceProcessingModeValues.Preserve}
                br.InsertAfterSelf(lastText)
                last = lastText
            Next
            lastText.Text &= after
        End Sub

        ''' <summary>The paragraph that holds an offset, and the run before which something inserted there goes.</summary>
        Friend Function FindInsertionPoint(offset As Integer, ByRef beforeRun As W.Run) As W.Paragraph
            beforeRun = Nothing
            Dim seg = Segments.FirstOrDefault(Function(s) s.Start + s.Length > offset)
            If seg Is Nothing Then seg = Segments.LastOrDefault()
            If seg Is Nothing Then Return Body.AppendChild(New W.Paragraph())
            If seg.Kind <> SegmentKind.ParagraphEnd AndAlso seg.Start >= offset Then beforeRun = seg.Node.Ancestors(Of W.Run)().FirstOrDefault()
            Return seg.Paragraph
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            _word?.Dispose()
            _word = Nothing
        End Sub

    End Class

    Friend Enum SegmentKind
        Text
        [Single]
        ParagraphEnd
    End Enum

    Friend Class TextSegment
        Friend Start As Integer
        Friend Length As Integer
        Friend Node As OpenXmlElement
        Friend Paragraph As W.Paragraph
        Friend Kind As SegmentKind
    End Class

End Namespace

Namespace Telerik.WinForms.Documents

    ''' <summary>A place in a document's text; one that tracks changes moves with the text before it.</summary>
    Public Class DocumentPosition
        Implements IDisposable

        Public Sub New(document As Telerik.WinForms.Documents.Model.RadDocument)
            If document Is Nothing Then Throw New ArgumentNullException(NameOf(document))
            Me.Document = document
        End Sub

        Public Sub New(position As DocumentPosition, trackDocumentChanges As Boolean)
            If position Is Nothing Then Throw New ArgumentNullException(NameOf(position))
            Document = position.Document
            Offset = position.Offset
            If trackDocumentChanges Then Document.Track(Me)
        End Sub

        Friend Sub New(document As Telerik.WinForms.Documents.Model.RadDocument, offset As Integer)
            Me.New(document)
            Me.Offset = offset
        End Sub

        Public ReadOnly Property Document As Telerik.WinForms.Documents.Model.RadDocument
        Friend Property Offset As Integer

        Public Sub MoveToDocumentStart()
            Offset = 0
        End Sub

        Public Sub MoveToDocumentEnd()
            Offset = Document.Text.Length
        End Sub

        ''' <summary>Stops tracking the document's changes.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Document.Untrack(Me)
        End Sub

    End Class

End Namespace

Namespace Telerik.WinForms.Documents.Selection

    ''' <summary>The selected ranges of a document; an insert replaces them.</summary>
    Public Class DocumentSelection

        Private ReadOnly _document As Telerik.WinForms.Documents.Model.RadDocument
        Private ReadOnly _starts As New List(Of Telerik.WinForms.Documents.DocumentPosition)
        Private ReadOnly _ends As New List(Of Telerik.WinForms.Documents.DocumentPosition)

        Friend Sub New(document As Telerik.WinForms.Documents.Model.RadDocument)
            _document = document
        End Sub

        Public Sub Clear()
            _starts.Clear()
            _ends.Clear()
        End Sub

        Public Sub AddSelectionStart(position As Telerik.WinForms.Documents.DocumentPosition)
            _starts.Add(position)
        End Sub

        Public Sub AddSelectionEnd(position As Telerik.WinForms.Documents.DocumentPosition)
            _ends.Add(position)
        End Sub

        Public ReadOnly Property IsEmpty As Boolean
            Get
                Return Ranges.All(Function(r) r.Item1 = r.Item2)
            End Get
        End Property

        ''' <summary>The selected text.</summary>
        Public Function GetSelectedText() As String
            Dim t = _document.Text
            Return String.Concat(Ranges.Select(Function(r) t.Substring(r.Item1, r.Item2 - r.Item1)))
        End Function

        ''' <summary>The complete ranges as (start, end) offsets, in document order.</summary>
        Friend ReadOnly Property Ranges As List(Of Tuple(Of Integer, Integer))
            Get
                Dim result As New List(Of Tuple(Of Integer, Integer))
                Dim length = _document.Text.Length
                For i = 0 To System.Math.Min(_starts.Count, _ends.Count) - 1
                    Dim a = System.Math.Min(System.Math.Max(0, _starts(i).Offset), length), b = System.Math.Min(System.Math.Max(0, _ends(i).Offset), length)
                    result.Add(Tuple.Create(System.Math.Min(a, b), System.Math.Max(a, b)))
                Next
                Return result.OrderBy(Function(r) r.Item1).ToList()
            End Get
        End Property

    End Class

End Namespace

Namespace Telerik.WinControls.RichTextEditor.UI

    ''' <summary>A size in device-independent pixels (1/96 inch).</summary>
    Public Structure Size
        Public Sub New(width As Double, height As Double)
            Me.Width = width
            Me.Height = height
        End Sub

        Public Property Width As Double
        Public Property Height As Double
    End Structure

End Namespace
