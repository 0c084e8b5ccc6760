' Stands in for Telerik Reporting's Telerik.Reporting.Processing namespace: rendering a report to PDF.
Imports System.Drawing
Imports System.IO
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Namespace Telerik.Reporting.Processing

    ''' <summary>The outcome of rendering: the document's bytes and the errors met on the way.</summary>
    Public Class RenderingResult
        ''' <summary>
        ''' Telerik's RenderingResult also gives the document's MIME type and file extension, which
        ''' this stub has no members for.
        ''' </summary>
        Private ReadOnly _bytes As Byte()
        Private ReadOnly _errors As Exception()
        Private ReadOnly _name As String

        Friend Sub New(bytes As Byte(), errors As IEnumerable(Of Exception), name As String)
            _bytes = If(bytes, New Byte() {})
            _errors = If(errors, Enumerable.Empty(Of Exception)()).ToArray()
            _name = name
        End Sub

        Public ReadOnly Property DocumentBytes As Byte()
            Get
                Return _bytes
            End Get
        End Property

        Public ReadOnly Property Errors As Exception()
            Get
                Return _errors
            End Get
        End Property

        Public ReadOnly Property HasErrors As Boolean
            Get
                Return _errors.Length > 0
            End Get
        End Property

        Public ReadOnly Property DocumentName As String
            Get
                Return _name
            End Get
        End Property
    End Class

    ''' <summary>Renders reports; the format this stand-in writes is PDF.</summary>
    Public Class ReportProcessor
        ''' <summary>
        ''' Only PDF is written here: any other format name yields empty DocumentBytes and a single
        ''' NotSupportedException in Errors, whereas Telerik's processor also renders other formats.
        ''' deviceInfo is ignored here, though Telerik passes it to the rendering extension as its
        ''' settings.
        ''' </summary>
        Public Function RenderReport(format As String, reportSource As ReportSource, deviceInfo As Hashtable) As RenderingResult
            Dim report = ReportOf(reportSource)
            If Not String.Equals(format, "PDF", StringComparison.OrdinalIgnoreCase) Then
                Return New RenderingResult(Nothing, {New NotSupportedException("The rendering format '" & format & "' is not available; PDF is.")}, report.Name)
            End If
            Dim layout = ReportLayout.Run(report)
            Return New RenderingResult(PdfRenderer.Write(layout), layout.Errors, report.Name)
        End Function

        ''' <summary>
        ''' Only an InstanceReportSource holding a Report is resolved here; any other source throws
        ''' ArgumentException, while Telerik also accepts type, URI and XML report sources.
        ''' </summary>
        Friend Shared Function ReportOf(reportSource As ReportSource) As Report
            If reportSource Is Nothing Then Throw New ArgumentNullException(NameOf(reportSource))
            Dim instance = TryCast(reportSource, InstanceReportSource)
            Dim report = If(instance Is Nothing, Nothing, TryCast(instance.ReportDocument, Report))
            If report Is Nothing Then Throw New ArgumentException("The report source holds no report.", NameOf(reportSource))
            Return report
        End Function
    End Class

    ''' <summary>Draws the laid-out pages into a PDF with PDFsharp.</summary>
    Friend NotInheritable Class PdfRenderer
        Private Sub New()
        End Sub

        Friend Shared Function Write(layout As LayoutResult) As Byte()
            ReportFontResolver.Install()
            Using document As New PdfDocument()
                document.Info.Title = layout.Name
                For Each model In layout.Pages
                    Dim page = document.AddPage()
                    page.Width = XUnit.FromPoint(model.Width)
                    page.Height = XUnit.FromPoint(model.Height)
                    Using gfx = XGraphics.FromPdfPage(page)
                        For Each element In model.Elements
                            Draw(gfx, element)
                        Next
                    End Using
                Next
                Using ms As New MemoryStream()
                    document.Save(ms, False)
                    Return ms.ToArray()
                End Using
            End Using
        End Function

        Private Shared Function ToX(c As Color) As XColor
            Return XColor.FromArgb(c.A, c.R, c.G, c.B)
        End Function

        Private Shared Sub Draw(gfx As XGraphics, element As PageElement)
            Dim box = TryCast(element, BoxElement)
            If box IsNot Nothing Then
                If Not box.Fill.IsEmpty AndAlso box.Fill.A > 0 Then gfx.DrawRectangle(New XSolidBrush(ToX(box.Fill)), box.X, box.Y, box.W, box.H)
                Dim corners = {New XPoint(box.X, box.Y), New XPoint(box.X + box.W, box.Y),
                               New XPoint(box.X + box.W, box.Y + box.H), New XPoint(box.X, box.Y + box.H)}
                For i = 0 To 3
                    Dim line = box.Borders(i)
                    If line.Visible Then gfx.DrawLine(New XPen(ToX(line.Color), line.Width), corners(i), corners((i + 1) Mod 4))
                Next
                Return
            End If
            Dim text = TryCast(element, TextElement)
            If text IsNot Nothing Then
                gfx.DrawString(text.Text, TextMetrics.XFontFor(text.Font), New XSolidBrush(ToX(text.Color)), text.X, text.Y, XStringFormats.TopLeft)
                Return
            End If
            Dim picture = TryCast(element, ImageElement)
            If picture IsNot Nothing AndAlso picture.W > 0 AndAlso picture.H > 0 Then
                Using picturePdf = XImage.FromStream(New MemoryStream(picture.Bytes))
                    gfx.DrawImage(picturePdf, picture.X, picture.Y, picture.W, picture.H)
                End Using
            End If
        End Sub
    End Class

    ''' <summary>Draws the laid-out pages with GDI+, for the viewer's preview and for printing.</summary>
    Friend NotInheritable Class GdiRenderer
        Private Sub New()
        End Sub

        ''' <summary>Draws a page at the given size of a point in device pixels.</summary>
        Friend Shared Sub Paint(g As Graphics, page As PageModel, pixelsPerPoint As Single)
            Dim state = g.Save()
            g.PageUnit = GraphicsUnit.Pixel
            g.ScaleTransform(pixelsPerPoint, pixelsPerPoint)
            g.TextRenderingHint = Text.TextRenderingHint.AntiAlias
            Draw(g, page)
            g.Restore(state)
        End Sub

        ' World units are points; fonts are sized in world units so that text scales with the shapes.
        Private Shared Sub Draw(g As Graphics, page As PageModel)
            For Each element In page.Elements
                Dim box = TryCast(element, BoxElement)
                If box IsNot Nothing Then
                    If Not box.Fill.IsEmpty AndAlso box.Fill.A > 0 Then
                        Using brush As New SolidBrush(box.Fill)
                            g.FillRectangle(brush, CSng(box.X), CSng(box.Y), CSng(box.W), CSng(box.H))
                        End Using
                    End If
                    Dim corners = {New PointF(CSng(box.X), CSng(box.Y)), New PointF(CSng(box.X + box.W), CSng(box.Y)),
                                   New PointF(CSng(box.X + box.W), CSng(box.Y + box.H)), New PointF(CSng(box.X), CSng(box.Y + box.H))}
                    For i = 0 To 3
                        Dim line = box.Borders(i)
                        If Not line.Visible Then Continue For
                        Using pen As New Pen(line.Color, CSng(line.Width))
                            g.DrawLine(pen, corners(i), corners((i + 1) Mod 4))
                        End Using
                    Next
                    Continue For
                End If
                Dim text = TryCast(element, TextElement)
                If text IsNot Nothing Then
                    Dim style = FontStyle.Regular
                    If text.Font.Bold Then style = style Or FontStyle.Bold
                    If text.Font.Italic Then style = style Or FontStyle.Italic
                    If text.Font.Underline Then style = style Or FontStyle.Underline
                    Using font As New Font(ReportFontResolver.GdiFamilyFor(text.Font.Family), CSng(text.Font.Size), style, GraphicsUnit.World),
                          brush As New SolidBrush(text.Color)
                        g.DrawString(text.Text, font, brush, CSng(text.X), CSng(text.Y), StringFormat.GenericTypographic)
                    End Using
                    Continue For
                End If
                Dim picture = TryCast(element, ImageElement)
                If picture IsNot Nothing AndAlso picture.W > 0 AndAlso picture.H > 0 Then
                    Using ms As New MemoryStream(picture.Bytes), bitmap = Image.FromStream(ms)
                        g.DrawImage(bitmap, CSng(picture.X), CSng(picture.Y), CSng(picture.W), CSng(picture.H))
                    End Using
                End If
            Next
        End Sub
    End Class

End Namespace
