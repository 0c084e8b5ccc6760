' Stand-in for Telerik Document Processing, flow format providers: docx (OpenXml), doc (Word 97 binary), rtf (RtfPipe), html (HtmlAgilityPack), txt, and PDF output (PDFsharp).
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports W = DocumentFormat.OpenXml.Wordprocessing
Imports Telerik.Windows.Documents.Common.FormatProviders
Imports Telerik.Windows.Documents.Flow.Model

Namespace Telerik.Windows.Documents.Flow.FormatProviders.Docx

    ''' <summary>Reads a .docx: the paragraphs of the main document, with tabs, line and page breaks.</summary>
    Public Class DocxFormatProvider
        Inherits FormatProviderBase(Of RadFlowDocument)

        ''' <summary>
        ''' Only the paragraph text of the main body is read. Each table cell's paragraphs become
        ''' separate paragraphs, and headers, footers, notes and all formatting are dropped.
        ''' Telerik's importer keeps sections, tables, runs, styles, headers and footers.
        ''' </summary>
        Protected Overrides Function ImportCore(input As Byte()) As RadFlowDocument
            Dim doc As New RadFlowDocument()
            Using ms As New MemoryStream(input, False)
                Using word = WordprocessingDocument.Open(ms, False)
                    Dim body = word.MainDocumentPart?.Document?.Body
                    If body IsNot Nothing Then
                        Dim walker As New DocxWalker(doc)
                        walker.Walk(body)
                    End If
                End Using
            End Using
            Return doc
        End Function

        Private Class DocxWalker
            Private ReadOnly _doc As RadFlowDocument
            Private ReadOnly _sb As New StringBuilder()
            Private _pageBreak As Boolean

            Public Sub New(doc As RadFlowDocument)
                _doc = doc
            End Sub

            Public Sub Walk(e As OpenXmlElement)
                For Each child In e.ChildElements
                    If TypeOf child Is W.Paragraph Then
                        Dim pPr = CType(child, W.Paragraph).ParagraphProperties
                        If pPr?.PageBreakBefore IsNot Nothing Then _pageBreak = True
                        Walk(child)
                        _doc.AddParagraph(_sb.ToString(), _pageBreak)
                        _sb.Clear()
                        _pageBreak = False
                        If pPr?.SectionProperties IsNot Nothing Then
                            Dim kind = pPr.SectionProperties.GetFirstChild(Of W.SectionType)()
                            If kind Is Nothing OrElse kind.Val Is Nothing OrElse kind.Val.Value <> W.SectionMarkValues.Continuous Then _pageBreak = True
                        End If
                    ElseIf TypeOf child Is W.Text Then
                        _sb.Append(child.InnerText)
                    ElseIf TypeOf child Is W.TabChar Then
                        _sb.Append(vbTab)
                    ElseIf TypeOf child Is W.Break Then
                        Dim br = CType(child, W.Break)
                        If br.Type IsNot Nothing AndAlso br.Type.Value = W.BreakValues.Page Then
                            _doc.AddParagraph(_sb.ToString(), _pageBreak)
                            _sb.Clear()
                            _pageBreak = True
                        Else
                            _sb.Append(vbLf)
                        End If
                    ElseIf TypeOf child Is W.CarriageReturn Then
                        _sb.Append(vbLf)
                    ElseIf TypeOf child Is W.NoBreakHyphen Then
                        _sb.Append("-"c)
                    ElseIf TypeOf child Is W.DeletedText OrElse TypeOf child Is W.FieldCode OrElse TypeOf child Is W.ParagraphProperties Then
                        ' deleted revisions, field codes and paragraph settings carry no visible text
                    Else
                        Walk(child)
                    End If
                Next
            End Sub
        End Class

    End Class

End Namespace

Namespace Telerik.Windows.Documents.Flow.FormatProviders.Doc

    ''' <summary>Reads a Word 97–2003 .doc: the main document text from the piece table of the WordDocument stream.</summary>
    Public Class DocFormatProvider
        Inherits FormatProviderBase(Of RadFlowDocument)

        ''' <summary>
        ''' Only the main-document text range of the piece table is read and split into paragraphs
        ''' on Word's control characters. Table cells become plain paragraphs, and headers,
        ''' footnotes and formatting are lost. Telerik's DocFormatProvider imports these into the
        ''' flow model.
        ''' </summary>
        Protected Overrides Function ImportCore(input As Byte()) As RadFlowDocument
            Dim wordStream As Byte(), table0 As Byte() = Nothing, table1 As Byte() = Nothing
            Using root = OpenMcdf.RootStorage.Open(New MemoryStream(input, False), OpenMcdf.StorageModeFlags.None)
                wordStream = ReadStream(root, "WordDocument")
                If wordStream Is Nothing Then Throw New InvalidDataException("Not a Word document: the WordDocument stream is missing.")
                table0 = ReadStream(root, "0Table")
                table1 = ReadStream(root, "1Table")
            End Using
            If wordStream.Length < 426 OrElse BitConverter.ToUInt16(wordStream, 0) <> &HA5EC Then Throw New InvalidDataException("Not a Word 97-2003 document.")
            Dim flags = BitConverter.ToUInt16(wordStream, &HA)
            If (flags And &H100) <> 0 Then Throw New InvalidDataException("The Word document is encrypted.")
            Dim table = If((flags And &H200) <> 0, table1, table0)
            If table Is Nothing Then Throw New InvalidDataException("The Word document has no table stream.")
            Dim ccpText = BitConverter.ToInt32(wordStream, 76)
            Dim fcClx = BitConverter.ToInt32(wordStream, 418)
            Dim lcbClx = BitConverter.ToInt32(wordStream, 422)

            Dim text As New StringBuilder()
            Dim pos = fcClx
            Dim clxEnd = fcClx + lcbClx
            While pos < clxEnd AndAlso table(pos) = 1
                pos += 3 + BitConverter.ToInt16(table, pos + 1)
            End While
            If pos >= clxEnd OrElse table(pos) <> 2 Then Throw New InvalidDataException("The Word document has no piece table.")
            Dim lcb = BitConverter.ToInt32(table, pos + 1)
            Dim plc = pos + 5
            Dim n = (lcb - 4) \ 12
            For i = 0 To n - 1
                Dim cpStart = BitConverter.ToInt32(table, plc + i * 4)
                Dim cpEnd = BitConverter.ToInt32(table, plc + (i + 1) * 4)
                If cpStart >= ccpText Then Exit For
                cpEnd = System.Math.Min(cpEnd, ccpText)
                Dim pcd = plc + (n + 1) * 4 + i * 8
                Dim fc = BitConverter.ToUInt32(table, pcd + 2)
                Dim count = cpEnd - cpStart
                If (fc And &H40000000UI) <> 0 Then
                    Dim offset = CInt((fc And &H3FFFFFFFUI) \ 2)
                    text.Append(Encoding.GetEncoding(1252).GetString(wordStream, offset, System.Math.Min(count, wordStream.Length - offset)))
                Else
                    Dim offset = CInt(fc)
                    text.Append(Encoding.Unicode.GetString(wordStream, offset, System.Math.Min(count * 2, wordStream.Length - offset)))
                End If
            Next
            Return ToDocument(text.ToString())
        End Function

        Private Shared Function ReadStream(root As OpenMcdf.RootStorage, name As String) As Byte()
            Dim s As OpenMcdf.CfbStream = Nothing
            If Not root.TryOpenStream(name, s) Then Return Nothing
            Using s
                Return Helpers.ReadAll(s)
            End Using
        End Function

        ''' <summary>Word's special characters: paragraph and cell ends, line and page breaks, field codes (dropped) and results (kept).</summary>
        Private Shared Function ToDocument(raw As String) As RadFlowDocument
            Dim doc As New RadFlowDocument()
            Dim sb As New StringBuilder()
            Dim fieldDepth As New Stack(Of Boolean) ' True while in the code part of a field
            Dim pageBreak = False
            For Each c In raw
                Select Case AscW(c)
                    Case &H13 : fieldDepth.Push(True)
                    Case &H14 : If fieldDepth.Count > 0 Then fieldDepth.Pop() : fieldDepth.Push(False)
                    Case &H15 : If fieldDepth.Count > 0 Then fieldDepth.Pop()
                    Case Else
                        If fieldDepth.Contains(True) Then Continue For
                        Select Case AscW(c)
                            Case &HD, &H7
                                doc.AddParagraph(sb.ToString(), pageBreak) : sb.Clear() : pageBreak = False
                            Case &HC
                                doc.AddParagraph(sb.ToString(), pageBreak) : sb.Clear() : pageBreak = True
                            Case &HB : sb.Append(vbLf)
                            Case &H9 : sb.Append(vbTab)
                            Case &H1E : sb.Append("-"c)
                            Case &H1F, &H1, &H8, &H5, &H2 ' optional hyphen, pictures, drawn objects, notes marks
                            Case Else
                                If AscW(c) >= 32 OrElse c = vbTab Then sb.Append(c)
                        End Select
                End Select
            Next
            If sb.Length > 0 Then doc.AddParagraph(sb.ToString(), pageBreak)
            Return doc
        End Function

    End Class

End Namespace

Namespace Telerik.Windows.Documents.Flow.FormatProviders.Html

    ''' <summary>Reads HTML: the text of the body, one paragraph per block element.</summary>
    Public Class HtmlFormatProvider
        Inherits FormatProviderBase(Of RadFlowDocument)

        ''' <summary>
        ''' Only text is kept, one paragraph per block element. The styles, lists, tables and images
        ''' that Telerik's importer maps into the flow model are dropped.
        ''' </summary>
        Protected Overrides Function ImportCore(input As Byte()) As RadFlowDocument
            Return FromHtml(DecodeHtml(input))
        End Function

        Private Shared Function DecodeHtml(data As Byte()) As String
            Dim head = Encoding.ASCII.GetString(data, 0, System.Math.Min(data.Length, 4096))
            Dim m = Regex.Match(head, "<meta[^>]+charset\s*=\s*[""']?([\w-]+)", RegexOptions.IgnoreCase)
            If m.Success AndAlso Not (data.Length >= 2 AndAlso (data(0) = &HFF OrElse data(0) = &HFE OrElse data(0) = &HEF)) Then
                Try
                    Return Encoding.GetEncoding(m.Groups(1).Value).GetString(data)
                Catch ex As ArgumentException
                End Try
            End If
            Return Helpers.DecodeText(data)
        End Function

        Private Shared ReadOnly BlockTags As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "p", "div", "li", "tr", "h1", "h2", "h3", "h4", "h5", "h6", "table", "ul", "ol", "dl", "dt", "dd",
            "blockquote", "pre", "section", "article", "header", "footer", "address", "form", "hr", "body", "center"}
        Private Shared ReadOnly SkipTags As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "script", "style", "head", "noscript", "template", "title"}

        Friend Shared Function FromHtml(html As String) As RadFlowDocument
            Dim hdoc As New HtmlAgilityPack.HtmlDocument()
            hdoc.LoadHtml(html)
            Dim doc As New RadFlowDocument()
            Dim sb As New StringBuilder()
            Walk(hdoc.DocumentNode, doc, sb, False)
            Flush(doc, sb)
            Return doc
        End Function

        Private Shared Sub Flush(doc As RadFlowDocument, sb As StringBuilder)
            Dim t = sb.ToString().Trim(" "c)
            If t.Length > 0 Then doc.AddParagraph(t)
            sb.Clear()
        End Sub

        Private Shared Sub Walk(node As HtmlAgilityPack.HtmlNode, doc As RadFlowDocument, sb As StringBuilder, pre As Boolean)
            For Each child In node.ChildNodes
                Select Case child.NodeType
                    Case HtmlAgilityPack.HtmlNodeType.Text
                        Dim t = HtmlAgilityPack.HtmlEntity.DeEntitize(CType(child, HtmlAgilityPack.HtmlTextNode).Text)
                        If pre Then
                            Dim lines = t.Replace(vbCrLf, vbLf).Split(ChrW(10))
                            For i = 0 To lines.Length - 1
                                If i > 0 Then Flush(doc, sb)
                                sb.Append(lines(i))
                            Next
                        Else
                            t = Regex.Replace(t, "[\s]+", " ")
                            If sb.Length = 0 OrElse sb(sb.Length - 1) = " "c Then t = t.TrimStart(" "c)
                            sb.Append(t)
                        End If
                    Case HtmlAgilityPack.HtmlNodeType.Element
                        Dim name = child.Name
                        If SkipTags.Contains(name) Then Continue For
                        If name.Equals("br", StringComparison.OrdinalIgnoreCase) Then
                            Flush(doc, sb)
                        ElseIf name.Equals("span", StringComparison.OrdinalIgnoreCase) AndAlso child.InnerText.Length = 0 AndAlso
                               child.GetAttributeValue("style", "").Replace(" ", "").Contains("display:inline-block") Then
                            sb.Append(vbTab) ' RtfPipe writes a tab as an empty inline block
                        ElseIf name.Equals("td", StringComparison.OrdinalIgnoreCase) OrElse name.Equals("th", StringComparison.OrdinalIgnoreCase) Then
                            If sb.Length > 0 AndAlso sb(sb.Length - 1) <> " "c Then sb.Append(vbTab)
                            Walk(child, doc, sb, pre)
                        ElseIf BlockTags.Contains(name) Then
                            Flush(doc, sb)
                            Walk(child, doc, sb, pre OrElse name.Equals("pre", StringComparison.OrdinalIgnoreCase))
                            Flush(doc, sb)
                        Else
                            Walk(child, doc, sb, pre)
                        End If
                    Case HtmlAgilityPack.HtmlNodeType.Document
                        Walk(child, doc, sb, pre)
                End Select
            Next
        End Sub

    End Class

End Namespace

Namespace Telerik.Windows.Documents.Flow.FormatProviders.Rtf

    ''' <summary>Reads RTF: RtfPipe turns it into HTML, whose text becomes the paragraphs.</summary>
    Public Class RtfFormatProvider
        Inherits FormatProviderBase(Of RadFlowDocument)

        ''' <summary>
        ''' The RTF passes through RtfPipe's HTML and then the HTML reader, so only its text
        ''' survives. Telerik parses RTF directly into a formatted flow document.
        ''' </summary>
        Protected Overrides Function ImportCore(input As Byte()) As RadFlowDocument
            ' RTF is 7-bit text; other code pages are escaped inside it.
            Dim rtf = Encoding.GetEncoding(28591).GetString(input)
            Return Telerik.Windows.Documents.Flow.FormatProviders.Html.HtmlFormatProvider.FromHtml(RtfPipe.Rtf.ToHtml(rtf))
        End Function

    End Class

End Namespace

Namespace Telerik.Windows.Documents.Flow.FormatProviders.Txt

    ''' <summary>Plain text: one paragraph per line in, the paragraphs' text out.</summary>
    Public Class TxtFormatProvider
        Inherits FormatProviderBase(Of RadFlowDocument)

        Protected Overrides Function ImportCore(input As Byte()) As RadFlowDocument
            Dim doc As New RadFlowDocument()
            Dim text = Helpers.DecodeText(input)
            For Each line In text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(ChrW(10))
                doc.AddParagraph(line)
            Next
            Return doc
        End Function

        Public Function Export(document As RadFlowDocument, Optional timeout As TimeSpan? = Nothing) As String
            If document Is Nothing Then Throw New ArgumentNullException(NameOf(document))
            Return Helpers.WithTimeout(Function() document.GetText(), timeout)
        End Function

    End Class

End Namespace
