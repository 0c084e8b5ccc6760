' Stand-in for Telerik Document Processing, flow PDF export: a renderer that lays the paragraphs out as plain wrapped text on A4 pages (PDFsharp).
Imports System.IO
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports Telerik.Windows.Documents.Flow.Model

Namespace Telerik.Windows.Documents.Flow.FormatProviders.Pdf

    Public Class PdfFormatProvider

        Private Const Margin As Double = 72
        Private Const FontSize As Double = 11

        Public Sub Export(document As RadFlowDocument, output As Stream, Optional timeout As TimeSpan? = Nothing)
            If output Is Nothing Then Throw New ArgumentNullException(NameOf(output))
            Dim bytes = Export(document, timeout)
            output.Write(bytes, 0, bytes.Length)
        End Sub

        Public Function Export(document As RadFlowDocument, Optional timeout As TimeSpan? = Nothing) As Byte()
            If document Is Nothing Then Throw New ArgumentNullException(NameOf(document))
            Return Helpers.WithTimeout(Function() Render(document), timeout)
        End Function

        Private Shared Function Render(document As RadFlowDocument) As Byte()
            Helpers.EnsureFonts()
            Using pdf As New PdfDocument()
                Dim font As New XFont(Helpers.TextFontFamily, FontSize)
                Dim lineHeight = FontSize * 1.35
                Dim page As PdfPage = Nothing
                Dim g As XGraphics = Nothing
                Dim y As Double = 0
                Dim newPage = Sub()
                                  If g IsNot Nothing Then g.Dispose()
                                  page = pdf.AddPage()
                                  page.Size = PdfSharp.PageSize.A4
                                  g = XGraphics.FromPdfPage(page)
                                  y = Margin
                              End Sub
                newPage()
                Dim width = page.Width.Point - 2 * Margin
                Dim first = True
                For Each p In document.Paragraphs
                    If p.PageBreakBefore AndAlso Not first Then newPage()
                    first = False
                    For Each line In p.Text.Split(ChrW(10))
                        For Each wrapped In Wrap(g, font, line.Replace(vbTab, "    "), width)
                            If y + lineHeight > page.Height.Point - Margin Then newPage()
                            g.DrawString(wrapped, font, XBrushes.Black, New XRect(Margin, y, width, lineHeight), XStringFormats.TopLeft)
                            y += lineHeight
                        Next
                    Next
                Next
                g.Dispose()
                Using ms As New MemoryStream()
                    pdf.Save(ms, False)
                    Return ms.ToArray()
                End Using
            End Using
        End Function

        ''' <summary>Breaks a line into pieces no wider than width, at spaces where it can.</summary>
        Private Shared Iterator Function Wrap(g As XGraphics, font As XFont, line As String, width As Double) As IEnumerable(Of String)
            If line.Length = 0 Then
                Yield ""
                Return
            End If
            Dim rest = line
            While rest.Length > 0
                If g.MeasureString(rest, font).Width <= width Then
                    Yield rest
                    Return
                End If
                Dim cut = rest.Length
                While cut > 1 AndAlso g.MeasureString(rest.Substring(0, cut), font).Width > width
                    Dim space = rest.LastIndexOf(" "c, cut - 1)
                    cut = If(space > 0, space, cut - 1)
                End While
                Yield rest.Substring(0, cut).TrimEnd()
                rest = rest.Substring(cut).TrimStart()
            End While
        End Function

    End Class

End Namespace
