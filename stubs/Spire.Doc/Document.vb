' Stand-in for Spire.Doc (no registry serves it): a Word document read with Open XML and written out as PDF with PDFsharp.
Imports System.IO
Imports System.Text.RegularExpressions
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports W = DocumentFormat.OpenXml.Wordprocessing
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Namespace Spire.Doc

    ''' <summary>
    ''' Only PDF is defined here. Spire.Doc's FileFormat also names Doc, Docx, RTF, HTML, text and
    ''' other formats that SaveToFile can write.
    ''' </summary>
    Public Enum FileFormat
        PDF
    End Enum

    ''' <summary>
    ''' A .docx document. SaveToFile(…, FileFormat.PDF) writes a plain PDF of it: the paragraphs and table cells in
    ''' body order with their fonts (family kind, size, bold, italic, underline, colour), alignment, indents, spacing
    ''' and page breaks, on the page size and margins of the document; pictures, headers, footers, numbering and
    ''' borders are left out.
    ''' </summary>
    Public Class Document
        Private _page As PageSetup
        Private ReadOnly _blocks As New List(Of Block)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Only Open XML packages (.docx) can be read here; WordprocessingDocument.Open throws for
        ''' .doc, .rtf or .odt files, which Spire.Doc's LoadFromFile also accepts.
        ''' </summary>
        Public Sub LoadFromFile(fileName As String)
            _blocks.Clear()
            Using stream As FileStream = File.OpenRead(fileName)
                Using doc As WordprocessingDocument = WordprocessingDocument.Open(stream, False)
                    Dim main As MainDocumentPart = doc.MainDocumentPart
                    If main Is Nothing OrElse main.Document Is Nothing OrElse main.Document.Body Is Nothing Then
                        Throw New InvalidDataException("The file holds no Word document body: " & fileName)
                    End If
                    Dim reader As New StyleReader(main)
                    Dim body As W.Body = main.Document.Body
                    ' Only the last body-level section properties are read, so every page gets
                    ' that one size and those margins. Spire.Doc keeps each section's own page
                    ' setup, including sections closed inside paragraph properties.
                    _page = PageSetup.FromSection(body.Elements(Of W.SectionProperties)().LastOrDefault())
                    ReadBlocks(body, reader, _blocks)
                End Using
            End Using
        End Sub

        Public Sub SaveToFile(fileName As String, format As FileFormat)
            If _page Is Nothing Then Throw New InvalidOperationException("No document is loaded.")
            If format <> FileFormat.PDF Then Throw New ArgumentOutOfRangeException(NameOf(format))
            SystemFontResolver.Install()
            Using pdf As New PdfDocument()
                Dim writer As New PdfWriter(pdf, _page)
                For Each b As Block In _blocks
                    writer.Write(b)
                Next
                writer.Finish()
                pdf.Save(fileName)
            End Using
        End Sub

        Private Shared Sub ReadBlocks(container As OpenXmlElement, reader As StyleReader, target As List(Of Block))
            For Each el As OpenXmlElement In container.ChildElements
                If TypeOf el Is W.Paragraph Then
                    target.Add(reader.ReadParagraph(DirectCast(el, W.Paragraph)))
                ElseIf TypeOf el Is W.Table Then
                    Dim table As New TableBlock()
                    Dim grid As W.TableGrid = el.GetFirstChild(Of W.TableGrid)()
                    If grid IsNot Nothing Then
                        For Each col As W.GridColumn In grid.Elements(Of W.GridColumn)()
                            table.GridWidths.Add(ParseTwips(If(col.Width?.Value, "0")))
                        Next
                    End If
                    For Each row As W.TableRow In el.Elements(Of W.TableRow)()
                        Dim cells As New List(Of List(Of Block))
                        ' Merged cells (gridSpan, vMerge) are not read. A row with a spanning cell
                        ' has fewer cells than grid columns, so WriteTable falls back to equal
                        ' widths for it, where Spire.Doc lays out the merge.
                        For Each cell As W.TableCell In row.Elements(Of W.TableCell)()
                            Dim content As New List(Of Block)
                            ReadBlocks(cell, reader, content)
                            cells.Add(content)
                        Next
                        table.Rows.Add(cells)
                    Next
                    target.Add(table)
                ElseIf TypeOf el Is W.SdtBlock Then
                    Dim content As W.SdtContentBlock = el.GetFirstChild(Of W.SdtContentBlock)()
                    If content IsNot Nothing Then ReadBlocks(content, reader, target)
                End If
            Next
        End Sub

        Friend Shared Function ParseTwips(value As String) As Double
            Dim d As Double
            If Double.TryParse(value, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d) Then Return d / 20.0
            Return 0
        End Function
    End Class

    ''' <summary>Page size and margins in points.</summary>
    Friend Class PageSetup
        Public Width As Double = 595.3
        Public Height As Double = 841.9
        Public Top As Double = 70.9
        Public Bottom As Double = 56.7
        Public Left As Double = 70.9
        Public Right As Double = 70.9

        Public Shared Function FromSection(sect As W.SectionProperties) As PageSetup
            Dim p As New PageSetup()
            If sect Is Nothing Then Return p
            Dim size As W.PageSize = sect.GetFirstChild(Of W.PageSize)()
            If size IsNot Nothing Then
                If size.Width IsNot Nothing Then p.Width = size.Width.Value / 20.0
                If size.Height IsNot Nothing Then p.Height = size.Height.Value / 20.0
            End If
            Dim m As W.PageMargin = sect.GetFirstChild(Of W.PageMargin)()
            If m IsNot Nothing Then
                If m.Top IsNot Nothing Then p.Top = System.Math.Abs(m.Top.Value) / 20.0
                If m.Bottom IsNot Nothing Then p.Bottom = System.Math.Abs(m.Bottom.Value) / 20.0
                If m.Left IsNot Nothing Then p.Left = m.Left.Value / 20.0
                If m.Right IsNot Nothing Then p.Right = m.Right.Value / 20.0
            End If
            Return p
        End Function
    End Class

    Friend MustInherit Class Block
    End Class

    Friend Class TableBlock
        Inherits Block
        Public ReadOnly GridWidths As New List(Of Double)
        Public ReadOnly Rows As New List(Of List(Of List(Of Block)))
    End Class

    Friend Enum Align
        Left
        Center
        Right
    End Enum

    Friend Class ParagraphBlock
        Inherits Block
        Public Alignment As Align = Align.Left
        Public SpaceBefore As Double
        Public SpaceAfter As Double
        Public LineFactor As Double = 1.0
        Public IndentLeft As Double
        Public IndentRight As Double
        Public FirstLine As Double
        Public PageBreakBefore As Boolean
        Public MarkStyle As New RunStyle()
        Public ReadOnly Pieces As New List(Of Piece)
    End Class

    Friend Enum PieceKind
        Text
        Tab
        LineBreak
        PageBreak
    End Enum

    Friend Class Piece
        Public Kind As PieceKind
        Public Text As String
        Public Style As RunStyle
    End Class

    ''' <summary>The character formatting of a run; Nothing where no layer set it.</summary>
    Friend Class RunStyle
        Public Bold As Boolean?
        Public Italic As Boolean?
        Public Underline As Boolean?
        Public Size As Double?
        Public Font As String
        Public Color As String

        Public Function Clone() As RunStyle
            Return DirectCast(MemberwiseClone(), RunStyle)
        End Function

        Public Function MakeFont() As XFont
            Dim style As XFontStyleEx = XFontStyleEx.Regular
            If Bold.GetValueOrDefault() Then style = style Or XFontStyleEx.Bold
            If Italic.GetValueOrDefault() Then style = style Or XFontStyleEx.Italic
            If Underline.GetValueOrDefault() Then style = style Or XFontStyleEx.Underline
            Return New XFont(If(Font, "Calibri"), Size.GetValueOrDefault(11), style)
        End Function

        Public Function MakeBrush() As XBrush
            If Color IsNot Nothing AndAlso Regex.IsMatch(Color, "^[0-9A-Fa-f]{6}$") Then
                Return New XSolidBrush(XColor.FromArgb(Convert.ToInt32(Color.Substring(0, 2), 16), Convert.ToInt32(Color.Substring(2, 2), 16), Convert.ToInt32(Color.Substring(4, 2), 16)))
            End If
            Return XBrushes.Black
        End Function
    End Class

    ''' <summary>Reads paragraphs with the formatting of the document defaults, the styles and the direct formatting.</summary>
    Friend Class StyleReader
        Private ReadOnly _styles As New Dictionary(Of String, OpenXmlElement)(StringComparer.Ordinal)
        Private ReadOnly _defaultRun As OpenXmlElement
        Private ReadOnly _defaultParagraph As OpenXmlElement
        Private ReadOnly _defaultParagraphStyle As String

        Public Sub New(main As MainDocumentPart)
            Dim styles As W.Styles = main.StyleDefinitionsPart?.Styles
            If styles Is Nothing Then Return
            For Each s As W.Style In styles.Elements(Of W.Style)()
                If s.StyleId IsNot Nothing Then _styles(s.StyleId.Value) = s
                If s.Default IsNot Nothing AndAlso s.Default.Value AndAlso s.Type IsNot Nothing AndAlso s.Type.Value = W.StyleValues.Paragraph Then
                    _defaultParagraphStyle = s.StyleId?.Value
                End If
            Next
            Dim defaults As W.DocDefaults = styles.GetFirstChild(Of W.DocDefaults)()
            If defaults IsNot Nothing Then
                _defaultRun = defaults.RunPropertiesDefault?.RunPropertiesBaseStyle
                _defaultParagraph = defaults.ParagraphPropertiesDefault?.ParagraphPropertiesBaseStyle
            End If
        End Sub

        Public Function ReadParagraph(p As W.Paragraph) As ParagraphBlock
            Dim block As New ParagraphBlock()
            Dim pPr As W.ParagraphProperties = p.ParagraphProperties
            Dim styleId As String = If(pPr?.ParagraphStyleId?.Val?.Value, _defaultParagraphStyle)
            Dim chain As List(Of OpenXmlElement) = StyleChain(styleId)

            ApplyParagraph(block, _defaultParagraph)
            For Each s In chain
                ApplyParagraph(block, Child(s, "pPr"))
            Next
            ApplyParagraph(block, pPr)

            Dim baseStyle As New RunStyle()
            ApplyRun(baseStyle, _defaultRun)
            For Each s In chain
                ApplyRun(baseStyle, Child(s, "rPr"))
            Next
            block.MarkStyle = baseStyle.Clone()
            ApplyRun(block.MarkStyle, If(pPr IsNot Nothing, Child(pPr, "rPr"), Nothing))

            For Each r As W.Run In p.Descendants(Of W.Run)()
                If r.Ancestors(Of W.Paragraph)().FirstOrDefault() IsNot p Then Continue For
                Dim style As RunStyle = baseStyle.Clone()
                Dim rPr As W.RunProperties = r.RunProperties
                Dim charStyle As String = rPr?.RunStyle?.Val?.Value
                If charStyle IsNot Nothing Then
                    For Each s In StyleChain(charStyle)
                        ApplyRun(style, Child(s, "rPr"))
                    Next
                End If
                ApplyRun(style, rPr)
                For Each c As OpenXmlElement In r.ChildElements
                    Select Case c.LocalName
                        Case "t" : block.Pieces.Add(New Piece With {.Kind = PieceKind.Text, .Text = c.InnerText, .Style = style})
                        Case "tab" : block.Pieces.Add(New Piece With {.Kind = PieceKind.Tab, .Style = style})
                        Case "cr" : block.Pieces.Add(New Piece With {.Kind = PieceKind.LineBreak, .Style = style})
                        Case "noBreakHyphen" : block.Pieces.Add(New Piece With {.Kind = PieceKind.Text, .Text = "-", .Style = style})
                        Case "br"
                            Dim type As String = Attr(c, "type")
                            block.Pieces.Add(New Piece With {.Kind = If(type = "page", PieceKind.PageBreak, PieceKind.LineBreak), .Style = style})
                    End Select
                Next
            Next
            Return block
        End Function

        Private Function StyleChain(styleId As String) As List(Of OpenXmlElement)
            Dim chain As New List(Of OpenXmlElement)
            Dim id As String = styleId
            While id IsNot Nothing AndAlso _styles.ContainsKey(id) AndAlso chain.Count < 20
                Dim s As OpenXmlElement = _styles(id)
                If chain.Contains(s) Then Exit While
                chain.Insert(0, s)
                id = Attr(Child(s, "basedOn"), "val")
            End While
            Return chain
        End Function

        Private Shared Sub ApplyParagraph(block As ParagraphBlock, pPr As OpenXmlElement)
            If pPr Is Nothing Then Return
            Dim jc As String = Attr(Child(pPr, "jc"), "val")
            Select Case jc
                Case "center" : block.Alignment = Align.Center
                Case "right", "end" : block.Alignment = Align.Right
                ' Justified text (both, distribute) is drawn left-aligned here; Spire.Doc
                ' stretches such lines to the full width.
                Case "left", "start", "both", "distribute" : block.Alignment = Align.Left
            End Select
            Dim spacing As OpenXmlElement = Child(pPr, "spacing")
            If spacing IsNot Nothing Then
                If Attr(spacing, "before") IsNot Nothing Then block.SpaceBefore = Document.ParseTwips(Attr(spacing, "before"))
                If Attr(spacing, "after") IsNot Nothing Then block.SpaceAfter = Document.ParseTwips(Attr(spacing, "after"))
                Dim line As String = Attr(spacing, "line")
                Dim rule As String = Attr(spacing, "lineRule")
                ' Only auto line spacing changes the factor. Exact and atLeast spacing keep the
                ' value from earlier layers, whereas Spire.Doc uses the given line height.
                If line IsNot Nothing AndAlso (rule Is Nothing OrElse rule = "auto") Then
                    block.LineFactor = System.Math.Max(0.5, Document.ParseTwips(line) * 20.0 / 240.0)
                End If
            End If
            Dim ind As OpenXmlElement = Child(pPr, "ind")
            If ind IsNot Nothing Then
                Dim left As String = If(Attr(ind, "left"), Attr(ind, "start"))
                Dim right As String = If(Attr(ind, "right"), Attr(ind, "end"))
                If left IsNot Nothing Then block.IndentLeft = Document.ParseTwips(left)
                If right IsNot Nothing Then block.IndentRight = Document.ParseTwips(right)
                If Attr(ind, "firstLine") IsNot Nothing Then block.FirstLine = Document.ParseTwips(Attr(ind, "firstLine"))
                If Attr(ind, "hanging") IsNot Nothing Then block.FirstLine = -Document.ParseTwips(Attr(ind, "hanging"))
            End If
            Dim pb As OpenXmlElement = Child(pPr, "pageBreakBefore")
            If pb IsNot Nothing Then block.PageBreakBefore = OnOff(pb)
        End Sub

        ''' <summary>
        ''' Only bold, italic, underline, size, font and colour are read. Strike-through, caps,
        ''' highlight, superscript, subscript and character spacing are ignored, and hidden (vanish)
        ''' text is drawn, unlike in Spire.Doc's output.
        ''' </summary>
        Private Shared Sub ApplyRun(style As RunStyle, rPr As OpenXmlElement)
            If rPr Is Nothing Then Return
            Dim b As OpenXmlElement = Child(rPr, "b")
            If b IsNot Nothing Then style.Bold = OnOff(b)
            Dim i As OpenXmlElement = Child(rPr, "i")
            If i IsNot Nothing Then style.Italic = OnOff(i)
            Dim u As OpenXmlElement = Child(rPr, "u")
            ' Every underline kind other than none, such as double or dotted, becomes one plain
            ' underline.
            If u IsNot Nothing Then style.Underline = (If(Attr(u, "val"), "single") <> "none")
            Dim sz As String = Attr(Child(rPr, "sz"), "val")
            If sz IsNot Nothing Then
                Dim half As Double
                If Double.TryParse(sz, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, half) AndAlso half > 0 Then style.Size = half / 2.0
            End If
            Dim fonts As OpenXmlElement = Child(rPr, "rFonts")
            If fonts IsNot Nothing Then
                ' Theme fonts (asciiTheme, hAnsiTheme) are not resolved, so such runs keep the
                ' inherited font or fall back to Calibri in MakeFont.
                Dim name As String = If(Attr(fonts, "ascii"), Attr(fonts, "hAnsi"))
                If name IsNot Nothing Then style.Font = name
            End If
            Dim color As String = Attr(Child(rPr, "color"), "val")
            If color IsNot Nothing Then style.Color = color
        End Sub

        Private Shared Function OnOff(el As OpenXmlElement) As Boolean
            Dim v As String = Attr(el, "val")
            Return v Is Nothing OrElse v = "1" OrElse v = "true" OrElse v = "on"
        End Function

        Friend Shared Function Child(el As OpenXmlElement, localName As String) As OpenXmlElement
            If el Is Nothing Then Return Nothing
            Return el.ChildElements.FirstOrDefault(Function(c) c.LocalName = localName)
        End Function

        Friend Shared Function Attr(el As OpenXmlElement, localName As String) As String
            If el Is Nothing Then Return Nothing
            For Each a As OpenXmlAttribute In el.GetAttributes()
                If a.LocalName = localName Then Return a.Value
            Next
            Return Nothing
        End Function
    End Class

    ''' <summary>Lays the blocks out on pages and draws them.</summary>
    Friend Class PdfWriter
        ''' <summary>
        ''' Tabs always advance to the next multiple of this width. Tab stops defined in the
        ''' paragraph or its styles, with their alignment and leaders, are ignored; Spire.Doc
        ''' honours them.
        ''' </summary>
        Private Const TabStop As Double = 35.4
        Private Shared ReadOnly TokenPattern As New Regex("\S+|\s+", RegexOptions.Compiled)

        Private ReadOnly _pdf As PdfDocument
        Private ReadOnly _page As PageSetup
        Private _gfx As XGraphics
        Private _y As Double
        Private _atTop As Boolean

        Private Class Segment
            Public Text As String
            Public Font As XFont
            Public Brush As XBrush
            Public X As Double
            Public Width As Double
        End Class

        Private Class Line
            Public ReadOnly Segments As New List(Of Segment)
            Public Width As Double
            Public Ascent As Double
            Public Height As Double
            Public Offset As Double
            Public PageBreakAfter As Boolean
        End Class

        Public Sub New(pdf As PdfDocument, page As PageSetup)
            _pdf = pdf
            _page = page
            NewPage()
        End Sub

        Private ReadOnly Property ContentWidth As Double
            Get
                Return System.Math.Max(36, _page.Width - _page.Left - _page.Right)
            End Get
        End Property

        Private ReadOnly Property Bottom As Double
            Get
                Return _page.Height - _page.Bottom
            End Get
        End Property

        Private Sub NewPage()
            If _gfx IsNot Nothing Then _gfx.Dispose()
            Dim p As PdfPage = _pdf.AddPage()
            p.Width = XUnit.FromPoint(_page.Width)
            p.Height = XUnit.FromPoint(_page.Height)
            _gfx = XGraphics.FromPdfPage(p)
            _y = _page.Top
            _atTop = True
        End Sub

        Public Sub Finish()
            If _gfx IsNot Nothing Then _gfx.Dispose()
            _gfx = Nothing
        End Sub

        Public Sub Write(b As Block)
            If TypeOf b Is ParagraphBlock Then
                WriteParagraph(DirectCast(b, ParagraphBlock), _page.Left, ContentWidth)
            Else
                WriteTable(DirectCast(b, TableBlock))
            End If
        End Sub

        Private Sub WriteParagraph(p As ParagraphBlock, x As Double, width As Double)
            If p.PageBreakBefore AndAlso Not _atTop Then NewPage()
            If Not _atTop Then _y += p.SpaceBefore
            For Each l As Line In LayOut(p, width)
                If _y + l.Height > Bottom AndAlso Not _atTop Then NewPage()
                DrawLine(l, x, _y)
                _y += l.Height
                _atTop = False
                If l.PageBreakAfter Then NewPage()
            Next
            _y += p.SpaceAfter
        End Sub

        Private Sub WriteTable(t As TableBlock)
            For Each row In t.Rows
                If row.Count = 0 Then Continue For
                Dim widths As New List(Of Double)
                If t.GridWidths.Count = row.Count AndAlso t.GridWidths.Sum() > 0 Then
                    Dim scale As Double = System.Math.Min(1.0, ContentWidth / t.GridWidths.Sum())
                    widths.AddRange(t.GridWidths.Select(Function(w) w * scale))
                Else
                    For i As Integer = 1 To row.Count
                        widths.Add(ContentWidth / row.Count)
                    Next
                End If
                ' Each cell: its paragraphs laid out to lines with their vertical places.
                Dim cells As New List(Of List(Of KeyValuePair(Of Double, Line)))
                Dim rowHeight As Double = 0
                For c As Integer = 0 To row.Count - 1
                    Dim placed As New List(Of KeyValuePair(Of Double, Line))
                    Dim y As Double = 0
                    For Each b As Block In row(c)
                        Dim para As ParagraphBlock = TryCast(b, ParagraphBlock)
                        ' A table nested in a cell is skipped, so its content is missing from the
                        ' PDF; Spire.Doc draws nested tables.
                        If para Is Nothing Then Continue For
                        If placed.Count > 0 Then y += para.SpaceBefore
                        For Each l As Line In LayOut(para, widths(c) - 4)
                            placed.Add(New KeyValuePair(Of Double, Line)(y, l))
                            y += l.Height
                        Next
                        y += para.SpaceAfter
                    Next
                    cells.Add(placed)
                    rowHeight = System.Math.Max(rowHeight, y)
                Next
                ' A row is never split across pages. When a row is taller than the room left on a
                ' fresh page, the lines that fall below the bottom margin are not drawn (see the
                ' check on the next loop), where Spire.Doc can carry the row onto the next page.
                If _y + rowHeight > Bottom AndAlso Not _atTop Then NewPage()
                Dim x As Double = _page.Left
                For c As Integer = 0 To row.Count - 1
                    For Each pl In cells(c)
                        If _y + pl.Key + pl.Value.Height <= Bottom + 1 Then DrawLine(pl.Value, x + 2, _y + pl.Key)
                    Next
                    x += widths(c)
                Next
                _y += rowHeight
                _atTop = False
            Next
        End Sub

        Private Sub DrawLine(l As Line, x As Double, y As Double)
            Dim baseline As Double = y + l.Ascent
            For Each s As Segment In l.Segments
                If s.Text.Trim() = "" Then Continue For
                _gfx.DrawString(s.Text, s.Font, s.Brush, New XPoint(x + l.Offset + s.X, baseline), XStringFormats.BaseLineLeft)
            Next
        End Sub

        Private Function LayOut(p As ParagraphBlock, width As Double) As List(Of Line)
            Dim lines As New List(Of Line)
            Dim available As Double = System.Math.Max(12, width - p.IndentLeft - p.IndentRight)
            Dim fonts As New Dictionary(Of RunStyle, XFont)
            Dim fontOf = Function(style As RunStyle) As XFont
                             Dim f As XFont = Nothing
                             If Not fonts.TryGetValue(style, f) Then
                                 f = style.MakeFont()
                                 fonts(style) = f
                             End If
                             Return f
                         End Function
            Dim current As Line = Nothing
            Dim startLine = Sub()
                                current = New Line()
                                current.Offset = p.IndentLeft + If(lines.Count = 0, p.FirstLine, 0)
                                lines.Add(current)
                            End Sub
            Dim lineWidth = Function() available - If(lines.Count = 1, p.FirstLine, 0)
            Dim add = Sub(text As String, style As RunStyle, w As Double)
                          Dim f As XFont = fontOf(style)
                          current.Segments.Add(New Segment With {.Text = text, .Font = f, .Brush = style.MakeBrush(), .X = current.Width, .Width = w})
                          current.Width += w
                      End Sub
            startLine()
            For Each piece As Piece In p.Pieces
                Select Case piece.Kind
                    Case PieceKind.LineBreak
                        Measure(current, fontOf(piece.Style), p.LineFactor)
                        startLine()
                    Case PieceKind.PageBreak
                        Measure(current, fontOf(piece.Style), p.LineFactor)
                        current.PageBreakAfter = True
                        startLine()
                    Case PieceKind.Tab
                        Dim nextStop As Double = (System.Math.Floor(current.Width / TabStop) + 1) * TabStop
                        If nextStop > lineWidth() Then
                            startLine()
                        Else
                            add(" ", piece.Style, nextStop - current.Width)
                        End If
                    Case PieceKind.Text
                        Dim f As XFont = fontOf(piece.Style)
                        For Each m As Match In TokenPattern.Matches(piece.Text)
                            Dim token As String = m.Value
                            Dim w As Double = _gfx.MeasureString(token, f).Width
                            If token.Trim() = "" Then
                                If current.Segments.Count = 0 AndAlso lines.Count > 1 Then Continue For
                                add(token, piece.Style, w)
                                Continue For
                            End If
                            If current.Width + w > lineWidth() AndAlso current.Segments.Any(Function(s) s.Text.Trim() <> "") Then
                                Measure(current, f, p.LineFactor)
                                startLine()
                            End If
                            ' A word longer than the line is cut where it overflows.
                            While w > lineWidth() AndAlso token.Length > 1
                                Dim n As Integer = token.Length - 1
                                While n > 1 AndAlso current.Width + _gfx.MeasureString(token.Substring(0, n), f).Width > lineWidth()
                                    n -= 1
                                End While
                                add(token.Substring(0, n), piece.Style, _gfx.MeasureString(token.Substring(0, n), f).Width)
                                Measure(current, f, p.LineFactor)
                                startLine()
                                token = token.Substring(n)
                                w = _gfx.MeasureString(token, f).Width
                            End While
                            add(token, piece.Style, w)
                        Next
                End Select
            Next
            Measure(current, fontOf(p.MarkStyle), p.LineFactor)
            For Each l As Line In lines
                ' Trailing spaces take no room when the line is aligned.
                Dim visible As Double = 0
                For Each s As Segment In l.Segments
                    If s.Text.Trim() <> "" Then visible = s.X + s.Width
                Next
                Dim room As Double = available - (l.Offset - p.IndentLeft) - visible
                If p.Alignment = Align.Center Then l.Offset += room / 2
                If p.Alignment = Align.Right Then l.Offset += room
            Next
            Return lines
        End Function

        Private Shared Sub Measure(l As Line, markFont As XFont, factor As Double)
            Dim fonts As IEnumerable(Of XFont) = If(l.Segments.Count > 0, l.Segments.Select(Function(s) s.Font), {markFont})
            For Each f As XFont In fonts
                Dim ascent As Double = f.Metrics.Ascent * f.Size / f.Metrics.UnitsPerEm
                l.Ascent = System.Math.Max(l.Ascent, ascent)
                l.Height = System.Math.Max(l.Height, f.GetHeight() * factor)
            Next
        End Sub
    End Class

End Namespace
