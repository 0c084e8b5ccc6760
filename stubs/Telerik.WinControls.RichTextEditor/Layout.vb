' Stand-in for Telerik UI for WinForms RichTextEditor: the layout boxes, from a plain page layout of the document's text
' (lines wrapped at an average character width, page and section breaks honoured).
Imports DocumentFormat.OpenXml
Imports W = DocumentFormat.OpenXml.Wordprocessing

Namespace Telerik.WinForms.Documents.Layout

    Public Class LayoutBox
        Public ReadOnly Property ChildLayoutBoxes As New List(Of LayoutBox)
    End Class

    ''' <summary>The box of the whole document: one section box per page.</summary>
    Public Class DocumentLayoutBox
        Inherits LayoutBox

        ''' <summary>
        ''' At least one page box is made even for a count of 0, and each section box gets no child
        ''' boxes, whereas Telerik's page boxes hold the laid-out paragraphs and lines beneath them.
        ''' </summary>
        Friend Sub New(pageCount As Integer)
            For i = 1 To System.Math.Max(1, pageCount)
                ChildLayoutBoxes.Add(New SectionLayoutBox(i))
            Next
        End Sub
    End Class

    Public Class SectionLayoutBox
        Inherits LayoutBox

        Friend Sub New(pageNumber As Integer)
            Me.PageNumber = pageNumber
        End Sub

        ''' <summary>The page this box stands for, from 1.</summary>
        Public ReadOnly Property PageNumber As Integer
    End Class

    ''' <summary>Lines of plain text per page; sizes in points.</summary>
    Friend Module PlainLayout

        Friend Class PlainLine
            Friend Text As String
            Friend FontSize As Single
        End Class

        Friend Function Pages(document As Telerik.WinForms.Documents.Model.RadDocument) As List(Of List(Of PlainLine))
            Dim pageSize = document.PageSize()
            Dim margins = document.Margins()
            Dim width = pageSize.Width * 72 / 96 - margins.Left - margins.Right
            Dim height = pageSize.Height * 72 / 96 - margins.Top - margins.Bottom
            Dim defaultSize = DefaultFontSize(document)
            Dim result As New List(Of List(Of PlainLine)) From {New List(Of PlainLine)}
            Dim used As Double = 0
            Dim newPage = Sub()
                              result.Add(New List(Of PlainLine))
                              used = 0
                          End Sub
            For Each p In document.Body.Descendants(Of W.Paragraph)()
                If p.Ancestors(Of W.Paragraph)().Any() Then Continue For
                If p.ParagraphProperties?.PageBreakBefore IsNot Nothing AndAlso used > 0 Then newPage()
                Dim sizes = p.Descendants(Of W.FontSize)().Where(Function(f) f.Val IsNot Nothing).Select(Function(f) CSng(Val(f.Val.Value)) / 2)
                Dim fontSize = If(sizes.Any(), sizes.Max(), defaultSize)
                Dim lineHeight = fontSize * 1.2
                Dim sb As New System.Text.StringBuilder()
                Dim flush = Sub()
                                For Each line In Wrap(sb.ToString(), width, fontSize)
                                    If used + lineHeight > height AndAlso used > 0 Then newPage()
                                    result(result.Count - 1).Add(New PlainLine With {.Text = line, .FontSize = fontSize})
                                    used += lineHeight
                                Next
                                sb.Clear()
                            End Sub
                For Each e In p.Descendants()
                    If e.Ancestors(Of W.Paragraph)().First() IsNot p Then Continue For
                    If TypeOf e Is W.Text Then
                        sb.Append(CType(e, W.Text).Text)
                    ElseIf TypeOf e Is W.TabChar Then
                        sb.Append("    ")
                    ElseIf TypeOf e Is W.Break Then
                        Dim br = CType(e, W.Break)
                        flush()
                        If br.Type IsNot Nothing AndAlso br.Type.Value = W.BreakValues.Page Then newPage()
                    ElseIf TypeOf e Is W.CarriageReturn Then
                        flush()
                    End If
                Next
                flush()
                Dim sect = p.ParagraphProperties?.SectionProperties
                If sect IsNot Nothing Then
                    Dim kind = sect.GetFirstChild(Of W.SectionType)()
                    If kind Is Nothing OrElse kind.Val Is Nothing OrElse kind.Val.Value <> W.SectionMarkValues.Continuous Then newPage()
                End If
            Next
            If result.Count > 1 AndAlso result(result.Count - 1).Count = 0 Then result.RemoveAt(result.Count - 1)
            Return result
        End Function

        Private Function DefaultFontSize(document As Telerik.WinForms.Documents.Model.RadDocument) As Single
            Dim styles = document.Word.MainDocumentPart.StyleDefinitionsPart?.Styles
            Dim sz = styles?.DocDefaults?.RunPropertiesDefault?.RunPropertiesBaseStyle?.FontSize
            If sz?.Val IsNot Nothing Then Return CSng(Val(sz.Val.Value)) / 2
            Return 10
        End Function

        ''' <summary>Breaks text at spaces into lines no wider than width, at half the font size per character.</summary>
        Friend Iterator Function Wrap(text As String, width As Double, fontSize As Single) As IEnumerable(Of String)
            Dim perLine = System.Math.Max(1, CInt(System.Math.Floor(width / (fontSize * 0.5))))
            If text.Length = 0 Then
                Yield ""
                Return
            End If
            Dim rest = text
            While rest.Length > perLine
                Dim cut = rest.LastIndexOf(" "c, perLine)
                If cut <= 0 Then cut = perLine
                Yield rest.Substring(0, cut)
                rest = rest.Substring(cut).TrimStart(" "c)
            End While
            Yield rest
        End Function

    End Module

End Namespace
