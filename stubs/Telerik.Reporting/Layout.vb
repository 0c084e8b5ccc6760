' Stands in for Telerik Reporting's report processing: data rows, sections per row, groups, page breaks, item boxes.
Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports Telerik.Reporting.Drawing

Namespace Telerik.Reporting.Processing

    Friend Structure FontSpec
        Friend Family As String
        Friend Size As Double
        Friend Bold As Boolean
        Friend Italic As Boolean
        Friend Underline As Boolean
    End Structure

    Friend Structure BorderLine
        Friend Visible As Boolean
        Friend Width As Double
        Friend Color As Color
    End Structure

    ''' <summary>Something drawn on a page, in points from the page's top left corner.</summary>
    Friend MustInherit Class PageElement
        Friend X, Y, W, H As Double
    End Class

    ''' <summary>A rectangle with an optional fill and a border per side (top, right, bottom, left).</summary>
    Friend Class BoxElement
        Inherits PageElement
        Friend Fill As Color = Color.Empty
        Friend Borders(3) As BorderLine
    End Class

    ''' <summary>One line of text; X and Y are the top left corner of the line.</summary>
    Friend Class TextElement
        Inherits PageElement
        Friend Text As String
        Friend Font As FontSpec
        Friend Color As Color
    End Class

    Friend Class ImageElement
        Inherits PageElement
        Friend Bytes As Byte()
    End Class

    Friend Class PageModel
        Friend Width, Height As Double
        Friend ReadOnly Elements As New List(Of PageElement)()
    End Class

    Friend Class LayoutResult
        Friend ReadOnly Pages As New List(Of PageModel)()
        Friend ReadOnly Errors As New List(Of Exception)()
        Friend Name As String = ""
    End Class

    ''' <summary>Lays a report out on pages: page header and footer on each page, group headers and
    ''' footers around the rows, one detail band per row, a new page when a band does not fit.</summary>
    Friend Class ReportLayout
        Private ReadOnly _report As Report
        Private ReadOnly _result As New LayoutResult()
        Private ReadOnly _culture As CultureInfo
        Private _pageW, _pageH, _left, _top, _bottom, _width As Double

        Private _page As PageModel
        Private _y, _bodyTop, _bodyBottom As Double
        Private ReadOnly _openHeaders As New List(Of KeyValuePair(Of SectionBase, EvalContext))()
        Private ReadOnly _pageRows As New List(Of DataItem)()
        Private _schema As DataItem = DataItem.Empty

        Private Sub New(report As Report)
            _report = report
            _culture = If(report.Culture, CultureInfo.CurrentCulture)
        End Sub

        Friend Shared Function Run(report As Report) As LayoutResult
            Dim layout As New ReportLayout(report)
            layout.DoLayout()
            Return layout._result
        End Function

        Private Sub DoLayout()
            _result.Name = _report.Name
            Dim settings = _report.PageSettings
            Dim paper = PaperSize(settings.PaperKind)
            If settings.Landscape Then paper = New SizeF(paper.Height, paper.Width)
            _pageW = paper.Width
            _pageH = paper.Height
            _left = settings.Margins.Left.ToPoints()
            _top = settings.Margins.Top.ToPoints()
            _bottom = settings.Margins.Bottom.ToPoints()
            _width = _report.Width.ToPoints()
            If _width <= 0 Then _width = _pageW - _left - settings.Margins.Right.ToPoints()

            Dim sections = _report.Items.OfType(Of SectionBase)().Where(Function(s) s.Visible).ToList()
            Dim pageHeader = sections.OfType(Of PageHeaderSection)().FirstOrDefault()
            Dim pageFooter = sections.OfType(Of PageFooterSection)().FirstOrDefault()
            Dim detail = sections.OfType(Of DetailSection)().FirstOrDefault()
            _bodyTop = _top + If(pageHeader Is Nothing, 0, pageHeader.Height.ToPoints())
            _bodyBottom = _pageH - _bottom - If(pageFooter Is Nothing, 0, pageFooter.Height.ToPoints())

            Dim rows = LoadRows()
            Dim baseCtx As New EvalContext With {.Culture = _culture, .Scope = rows}
            NewPage()
            If rows.Count > 0 Then
                Dim groups = _report.Groups.ToList()
                Dim first = baseCtx.WithRow(rows(0))
                ' Each group prints its header once before the first row and its footer once after
                ' the last row, so rows are never split by grouping values. In Telerik, a group
                ' with grouping expressions repeats its header and footer for each distinct value.
                For Each g In groups
                    If g.GroupHeader IsNot Nothing AndAlso g.GroupHeader.Visible Then
                        Place(g.GroupHeader, first)
                        If g.GroupHeader.PrintOnEveryPage Then _openHeaders.Add(New KeyValuePair(Of SectionBase, EvalContext)(g.GroupHeader, first))
                    End If
                Next
                For Each row In rows
                    If detail IsNot Nothing Then
                        Dim ctx = baseCtx.WithRow(row)
                        ctx.Scope = New List(Of DataItem) From {row}
                        Place(detail, ctx)
                    End If
                Next
                Dim last = baseCtx.WithRow(rows(rows.Count - 1))
                For i = groups.Count - 1 To 0 Step -1
                    Dim g = groups(i)
                    If g.GroupFooter IsNot Nothing AndAlso g.GroupFooter.Visible Then Place(g.GroupFooter, last)
                    _openHeaders.RemoveAll(Function(h) h.Key Is g.GroupHeader)
                Next
            End If

            Dim count = _result.Pages.Count
            Dim previous = If(rows.Count > 0, rows(0), _schema)
            For i = 0 To count - 1
                Dim row = If(_pageRows(i), previous)
                previous = row
                Dim ctx = baseCtx.WithRow(row)
                ctx.PageNumber = i + 1
                ctx.PageCount = count
                Dim page = _result.Pages(i)
                If pageHeader IsNot Nothing Then
                    Dim band = LayoutBand(pageHeader, ctx)
                    Shift(band.Key, _top)
                    page.Elements.InsertRange(0, band.Key)
                End If
                If pageFooter IsNot Nothing Then
                    Dim band = LayoutBand(pageFooter, ctx)
                    Shift(band.Key, _pageH - _bottom - pageFooter.Height.ToPoints())
                    page.Elements.AddRange(band.Key)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Only Letter gets its own size here; every other paper kind, such as Legal or A3, is laid
        ''' out on an A4 page of 210 by 297 mm converted to points. Telerik uses the real size of
        ''' each paper kind.
        ''' </summary>
        Private Shared Function PaperSize(kind As System.Drawing.Printing.PaperKind) As SizeF
            Const mm As Single = 72.0F / 25.4F
            If kind = System.Drawing.Printing.PaperKind.Letter Then Return New SizeF(612, 792)
            Return New SizeF(210 * mm, 297 * mm)
        End Function

        Private Sub NewPage()
            _page = New PageModel With {.Width = _pageW, .Height = _pageH}
            _result.Pages.Add(_page)
            _pageRows.Add(Nothing)
            _y = _bodyTop
            For Each header In _openHeaders.ToList()
                Dim band = LayoutBand(header.Key, header.Value)
                Shift(band.Key, _y)
                _page.Elements.AddRange(band.Key)
                _y += band.Value
            Next
        End Sub

        Private Sub Place(section As SectionBase, ctx As EvalContext)
            Dim band = LayoutBand(section, ctx)
            If _y + band.Value > _bodyBottom + 0.01 AndAlso _y > _bodyTop + 0.01 Then NewPage()
            Shift(band.Key, _y)
            _page.Elements.AddRange(band.Key)
            _y += band.Value
            If ctx.Row IsNot DataItem.Empty AndAlso TypeOf section Is DetailSection AndAlso _pageRows(_pageRows.Count - 1) Is Nothing Then
                _pageRows(_pageRows.Count - 1) = ctx.Row
            End If
        End Sub

        Private Shared Sub Shift(elements As List(Of PageElement), dy As Double)
            For Each e In elements
                e.Y += dy
            Next
        End Sub

        ' ---- data ----

        Private Function LoadRows() As List(Of DataItem)
            If _report.DataSource Is Nothing Then Return New List(Of DataItem) From {DataItem.Empty}
            Try
                Return RowsOf(_report.DataSource)
            Catch ex As Exception
                _result.Errors.Add(New InvalidOperationException("An error has occurred while processing Report '" & _report.Name & "': " & ex.Message, ex))
                Return New List(Of DataItem)()
            End Try
        End Function

        Private Function RowsOf(source As Object) As List(Of DataItem)
            Dim result As New List(Of DataItem)()
            If source Is Nothing Then Return result
            Dim objectSource = TryCast(source, ObjectDataSource)
            If objectSource IsNot Nothing Then Return RowsOf(objectSource.DataSource)
            Dim sqlSource = TryCast(source, SqlDataSource)
            If sqlSource IsNot Nothing Then Return RowsOf(sqlSource.Load())
            Dim dataSet = TryCast(source, DataSet)
            If dataSet IsNot Nothing Then Return If(dataSet.Tables.Count = 0, result, RowsOf(dataSet.Tables(0)))
            Dim table = TryCast(source, DataTable)
            If table IsNot Nothing Then Return RowsOf(table.DefaultView)
            Dim view = TryCast(source, DataView)
            If view IsNot Nothing AndAlso view.Table IsNot Nothing Then _schema = New DataItem(view.Table)
            Dim listSource = TryCast(source, System.ComponentModel.IListSource)
            If listSource IsNot Nothing Then Return RowsOf(listSource.GetList())
            If TypeOf source Is String Then
                result.Add(New DataItem(source))
                Return result
            End If
            Dim sequence = TryCast(source, IEnumerable)
            If sequence IsNot Nothing Then
                For Each item In sequence
                    result.Add(New DataItem(item))
                Next
                Return result
            End If
            result.Add(New DataItem(source))
            Return result
        End Function

        ' ---- styles ----

        Private Iterator Function Rules(item As ReportItemBase) As IEnumerable(Of Style)
            For i = _report.StyleSheet.Count - 1 To 0 Step -1
                If _report.StyleSheet(i).Matches(item) Then Yield _report.StyleSheet(i).Style
            Next
        End Function

        ''' <summary>A value the item sets, else one of its style rules, else its containers'.</summary>
        Private Function Inherited(Of T As Structure)(item As ReportItemBase, pick As Func(Of Style, T?)) As T?
            Dim node = item
            While node IsNot Nothing
                Dim v = pick(node.Style)
                If v.HasValue Then Return v
                For Each s In Rules(node)
                    v = pick(s)
                    If v.HasValue Then Return v
                Next
                node = node.Parent
            End While
            Return Nothing
        End Function

        ''' <summary>A value the item sets, else one of its style rules (not inherited).</summary>
        Private Function Own(Of T As Structure)(item As ReportItemBase, pick As Func(Of Style, T?)) As T?
            Dim v = pick(item.Style)
            If v.HasValue Then Return v
            For Each s In Rules(item)
                v = pick(s)
                If v.HasValue Then Return v
            Next
            Return Nothing
        End Function

        Private Function FontOf(item As ReportItemBase) As FontSpec
            Dim name As String = Nothing
            Dim node = item
            While node IsNot Nothing AndAlso name Is Nothing
                name = node.Style.Font.NameValue
                If name Is Nothing Then name = Rules(node).Select(Function(s) s.Font.NameValue).FirstOrDefault(Function(n) n IsNot Nothing)
                node = node.Parent
            End While
            Dim size = Inherited(item, Function(s) s.Font.SizeValue)
            Return New FontSpec With {
                .Family = If(name, Drawing.Font.DefaultName),
                .Size = If(size.HasValue AndAlso size.Value.ToPoints() > 0, size.Value.ToPoints(), Drawing.Font.DefaultSize),
                .Bold = If(Inherited(item, Function(s) s.Font.BoldValue), False),
                .Italic = If(Inherited(item, Function(s) s.Font.ItalicValue), False),
                .Underline = If(Inherited(item, Function(s) s.Font.UnderlineValue), False)}
        End Function

        Private Shared Function Side(Of T As Structure)(values As SideValues(Of T), index As Integer) As T?
            Dim v As T?
            Select Case index
                Case 0 : v = values.TopValue
                Case 1 : v = values.RightValue
                Case 2 : v = values.BottomValue
                Case Else : v = values.LeftValue
            End Select
            Return If(v.HasValue, v, values.DefaultValue)
        End Function

        Private Function PaddingOf(item As ReportItemBase) As Double()
            Dim pads(3) As Double
            Dim picks As Func(Of Style, Unit?)() = {
                Function(s) s.Padding.TopValue, Function(s) s.Padding.RightValue,
                Function(s) s.Padding.BottomValue, Function(s) s.Padding.LeftValue}
            For i = 0 To 3
                Dim v = Own(item, picks(i))
                pads(i) = If(v.HasValue, v.Value.ToPoints(), 0)
            Next
            Return pads
        End Function

        ''' <summary>The item's own box (fill and borders), or Nothing when it draws nothing.</summary>
        Private Function BoxOf(item As ReportItemBase, x As Double, y As Double, w As Double, h As Double) As BoxElement
            Dim box As New BoxElement With {.X = x, .Y = y, .W = w, .H = h}
            Dim fill = Own(item, Function(s) s.BackgroundColorValue)
            If fill.HasValue Then box.Fill = fill.Value
            Dim any = fill.HasValue AndAlso fill.Value.A > 0
            For i = 0 To 3
                Dim index = i
                Dim kind = Own(item, Function(s) Side(s.BorderStyle, index))
                If kind.HasValue AndAlso kind.Value <> BorderType.None Then
                    Dim width = Own(item, Function(s) Side(s.BorderWidth, index))
                    Dim lineColor = Own(item, Function(s) Side(s.BorderColor, index))
                    box.Borders(i) = New BorderLine With {
                        .Visible = True,
                        .Width = If(width.HasValue, width.Value.ToPoints(), 1),
                        .Color = If(lineColor.HasValue, lineColor.Value, Color.Black)}
                    any = True
                End If
            Next
            Return If(any, box, Nothing)
        End Function

        ' ---- items ----

        ''' <summary>Lays a section out at the page's left margin and y = 0; returns its elements and height.</summary>
        Private Function LayoutBand(section As SectionBase, ctx As EvalContext) As KeyValuePair(Of List(Of PageElement), Double)
            Dim output As New List(Of PageElement)()
            Dim pads = PaddingOf(section)
            Dim height = section.Height.ToPoints()
            Dim boxIndex = output.Count
            Dim contentHeight = LayoutChildren(section.Items, _left + pads(3), pads(0), _width - pads(3) - pads(1), height - pads(0) - pads(2), ctx, output)
            height = Math.Max(height, pads(0) + contentHeight + pads(2))
            Dim box = BoxOf(section, _left, 0, _width, height)
            If box IsNot Nothing Then output.Insert(boxIndex, box)
            Return New KeyValuePair(Of List(Of PageElement), Double)(output, height)
        End Function

        Private Class Placed
            Friend Top, Bottom, Left, Right, Shift, Growth As Double
        End Class

        ''' <summary>Lays out items relative to (x, y); an item that grows pushes the items below it down.</summary>
        Private Function LayoutChildren(items As IEnumerable(Of ReportItemBase), x As Double, y As Double, width As Double, height As Double, ctx As EvalContext, output As List(Of PageElement)) As Double
            Dim entries = New List(Of KeyValuePair(Of ReportItem, RectangleF))()
            For Each item In items.OfType(Of ReportItem)()
                If Not item.Visible Then Continue For
                Dim r As New RectangleF(CSng(item.Location.X.ToPoints()), CSng(item.Location.Y.ToPoints()),
                                        CSng(item.Size.Width.ToPoints()), CSng(item.Size.Height.ToPoints()))
                If item.Docking = DockingStyle.Top Then r = New RectangleF(0, 0, CSng(width), r.Height)
                If item.Docking = DockingStyle.Bottom Then r = New RectangleF(0, CSng(height) - r.Height, CSng(width), r.Height)
                entries.Add(New KeyValuePair(Of ReportItem, RectangleF)(item, r))
            Next
            Dim placed As New List(Of Placed)()
            Dim maxBottom = 0.0R
            For Each entry In entries.OrderBy(Function(e) e.Value.Top).ThenBy(Function(e) e.Value.Left)
                Dim r = entry.Value
                Dim shift = 0.0R
                For Each p In placed
                    If p.Shift + p.Growth > 0 AndAlso r.Top >= p.Bottom - 0.5 AndAlso r.Left < p.Right AndAlso r.Right > p.Left Then
                        shift = Math.Max(shift, p.Shift + p.Growth)
                    End If
                Next
                Dim h = LayoutItem(entry.Key, x + r.Left, y + r.Top + shift, r.Width, r.Height, ctx, output)
                placed.Add(New Placed With {.Top = r.Top, .Bottom = r.Bottom, .Left = r.Left, .Right = r.Right, .Shift = shift, .Growth = h - r.Height})
                maxBottom = Math.Max(maxBottom, r.Top + shift + h)
            Next
            Return maxBottom
        End Function

        Private Function LayoutItem(item As ReportItem, x As Double, y As Double, w As Double, h As Double, ctx As EvalContext, output As List(Of PageElement)) As Double
            Dim textItem = TryCast(item, TextItemBase)
            If textItem IsNot Nothing Then Return LayoutText(textItem, x, y, w, h, ctx, output)
            Dim picture = TryCast(item, PictureBox)
            If picture IsNot Nothing Then Return LayoutPicture(picture, x, y, w, h, ctx, output)
            Dim boxIndex = output.Count
            Dim pads = PaddingOf(item)
            Dim contentHeight = LayoutChildren(item.Items, x + pads(3), y + pads(0), w - pads(3) - pads(1), h - pads(0) - pads(2), ctx, output)
            h = Math.Max(h, pads(0) + contentHeight + pads(2))
            Dim box = BoxOf(item, x, y, w, h)
            If box IsNot Nothing Then output.Insert(boxIndex, box)
            Return h
        End Function

        Private Function LayoutText(item As TextItemBase, x As Double, y As Double, w As Double, h As Double, ctx As EvalContext, output As List(Of PageElement)) As Double
            Dim text As String
            Dim textColor = If(Inherited(item, Function(s) s.ColorValue), Color.Black)
            Try
                Dim value = ValueEvaluator.Evaluate(item.Value, ctx)
                Dim box = TryCast(item, TextBox)
                text = ValueEvaluator.FormatValue(value, If(box Is Nothing, Nothing, box.Format), _culture)
                If TypeOf item Is HtmlTextBox Then text = HtmlToText(text)
            Catch ex As Exception
                Dim message = "An error has occurred while processing " & item.GetType().Name & " '" & item.Name & "': " & ex.Message
                If Not _result.Errors.Any(Function(e) e.Message = message) Then _result.Errors.Add(New InvalidOperationException(message, ex))
                text = message
                textColor = Color.Red
            End Try
            Dim font = FontOf(item)
            Dim pads = PaddingOf(item)
            Dim innerW = Math.Max(1, w - pads(3) - pads(1))
            Dim lines = TextMetrics.Wrap(text, font, innerW)
            Dim lineHeight = TextMetrics.LineHeight(font)
            Dim textHeight = lines.Count * lineHeight
            Dim needed = textHeight + pads(0) + pads(2)
            If text.Length > 0 AndAlso ((item.CanGrow AndAlso needed > h) OrElse (item.CanShrink AndAlso needed < h)) Then h = needed
            Dim frame = BoxOf(item, x, y, w, h)
            If frame IsNot Nothing Then output.Add(frame)
            Dim align = If(Inherited(item, Function(s) s.TextAlignValue), HorizontalAlign.Left)
            Dim valign = If(Inherited(item, Function(s) s.VerticalAlignValue), VerticalAlign.Top)
            Dim innerH = h - pads(0) - pads(2)
            Dim top = y + pads(0)
            If valign = VerticalAlign.Middle Then top += (innerH - textHeight) / 2
            If valign = VerticalAlign.Bottom Then top += innerH - textHeight
            For Each line In lines
                If line.Length > 0 Then
                    Dim lineW = TextMetrics.Width(line, font)
                    Dim left = x + pads(3)
                    If align = HorizontalAlign.Center Then left += (innerW - lineW) / 2
                    If align = HorizontalAlign.Right Then left += innerW - lineW
                    output.Add(New TextElement With {.X = left, .Y = top, .W = lineW, .H = lineHeight, .Text = line, .Font = font, .Color = textColor})
                End If
                top += lineHeight
            Next
            Return h
        End Function

        Private Function LayoutPicture(item As PictureBox, x As Double, y As Double, w As Double, h As Double, ctx As EvalContext, output As List(Of PageElement)) As Double
            Dim bytes As Byte() = Nothing
            Dim pixels As SizeF
            Try
                bytes = ImageBytes(item.Value, ctx, pixels)
            Catch ex As Exception
                _result.Errors.Add(New InvalidOperationException("An error has occurred while processing PictureBox '" & item.Name & "': " & ex.Message, ex))
            End Try
            If bytes IsNot Nothing AndAlso item.Sizing = ImageSizeMode.AutoSize Then
                w = pixels.Width
                h = pixels.Height
            End If
            Dim frame = BoxOf(item, x, y, w, h)
            If frame IsNot Nothing Then output.Add(frame)
            If bytes Is Nothing Then Return h
            Dim pads = PaddingOf(item)
            Dim ix = x + pads(3), iy = y + pads(0)
            Dim iw = Math.Max(0, w - pads(3) - pads(1)), ih = Math.Max(0, h - pads(0) - pads(2))
            ' Only ScaleProportional is scaled with its aspect ratio kept. Every other sizing mode
            ' except AutoSize, such as Normal or Center, stretches the image over the whole inner
            ' box in this stub. Telerik stretches only for Stretch.
            If item.Sizing = ImageSizeMode.ScaleProportional AndAlso pixels.Width > 0 AndAlso pixels.Height > 0 Then
                Dim scale = Math.Min(iw / pixels.Width, ih / pixels.Height)
                Dim sw = pixels.Width * scale, sh = pixels.Height * scale
                If item.ImageAlignment <> Drawing.ImageAlignment.Left Then ix += (iw - sw) / 2
                iy += (ih - sh) / 2
                iw = sw
                ih = sh
            End If
            output.Add(New ImageElement With {.X = ix, .Y = iy, .W = iw, .H = ih, .Bytes = bytes})
            Return h
        End Function

        ''' <summary>PNG or JPEG bytes of a picture value, with its natural size in points.</summary>
        Private Shared Function ImageBytes(value As Object, ctx As EvalContext, ByRef size As SizeF) As Byte()
            If value Is Nothing Then Return Nothing
            Dim text = TryCast(value, String)
            If text IsNot Nothing Then
                If ValueEvaluator.IsExpression(text) Then Return ImageBytes(ValueEvaluator.Evaluate(text, ctx), ctx, size)
                If text.Length = 0 OrElse Not File.Exists(text) Then Return Nothing
                value = File.ReadAllBytes(text)
            End If
            Dim image = TryCast(value, Image)
            Dim raw = TryCast(value, Byte())
            If image Is Nothing AndAlso raw Is Nothing Then Return Nothing
            Dim owned As Image = Nothing
            Try
                If image Is Nothing Then
                    owned = Image.FromStream(New MemoryStream(raw))
                    image = owned
                End If
                size = New SizeF(CSng(image.Width * 72.0R / If(image.HorizontalResolution > 0, image.HorizontalResolution, 96)),
                                 CSng(image.Height * 72.0R / If(image.VerticalResolution > 0, image.VerticalResolution, 96)))
                If raw IsNot Nothing AndAlso (image.RawFormat.Equals(Imaging.ImageFormat.Png) OrElse image.RawFormat.Equals(Imaging.ImageFormat.Jpeg)) Then Return raw
                Using ms As New MemoryStream()
                    image.Save(ms, Imaging.ImageFormat.Png)
                    Return ms.ToArray()
                End Using
            Finally
                If owned IsNot Nothing Then owned.Dispose()
            End Try
        End Function

        ''' <summary>The text of simple HTML: breaks and paragraph ends become line breaks.</summary>
        Friend Shared Function HtmlToText(html As String) As String
            ' Every tag is dropped, so bold, italics, colours, lists and links in an HtmlTextBox
            ' come out as plain text in the item's own font, while Telerik renders that
            ' formatting.
            If String.IsNullOrEmpty(html) Then Return ""
            Dim s = Regex.Replace(html, "\r?\n", " ")
            s = Regex.Replace(s, "<br\s*/?>", vbLf, RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "</(p|div|li|h[1-6])\s*>", vbLf, RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "<[^>]*>", "")
            Return System.Net.WebUtility.HtmlDecode(s).TrimEnd(ChrW(10))
        End Function
    End Class

End Namespace
