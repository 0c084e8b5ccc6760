' Document processing through the program's own code: the e-invoice PDF, and the letter editor's placeholders.
Imports System.Reflection
Imports System.Text
Imports DocumentFormat.OpenXml.Packaging
Imports W = DocumentFormat.OpenXml.Wordprocessing

''' <summary>
''' These tests use no database and no fixture.
''' </summary>
Public Class DocumentProcessingTests

    ''' <summary>
    ''' A minimal CII invoice, carrying only a document number and a type code; its number also
    ''' appears on the rendered page.
    ''' </summary>
    Private Const CiiXml As String = "<?xml version=""1.0"" encoding=""UTF-8""?>" &
        "<rsm:CrossIndustryInvoice xmlns:rsm=""urn:un:unece:uncefact:data:standard:CrossIndustryInvoice:100"" " &
        "xmlns:ram=""urn:un:unece:uncefact:data:standard:ReusableAggregateBusinessInformationEntity:100"">" &
        "<rsm:ExchangedDocument><ram:ID>RE-2025-0042</ram:ID><ram:TypeCode>380</ram:TypeCode></rsm:ExchangedDocument>" &
        "</rsm:CrossIndustryInvoice>"

    ''' <summary>A one-page PDF with the given lines, written by the letter PDF export the program uses.</summary>
    Private Shared Function RenderPdf(text As String) As Byte()
        ' Each line of the text becomes a paragraph of a flow document; both the import and the
        ' export have a 10 s time limit.
        Dim flow = New Telerik.Windows.Documents.Flow.FormatProviders.Txt.TxtFormatProvider().Import(Encoding.UTF8.GetBytes(text), TimeSpan.FromSeconds(10))
        Return New Telerik.Windows.Documents.Flow.FormatProviders.Pdf.PdfFormatProvider().Export(flow, TimeSpan.FromSeconds(10))
    End Function

    <Fact>
    Public Sub Embed_writes_a_PDF_A3_that_carries_the_invoice_xml_as_factur_x_xml()
        Dim xml = Encoding.UTF8.GetBytes(CiiXml)
        Dim pdf = New PeldaTec.TelerikInvoicePdfWriter().Embed(RenderPdf("Rechnung RE-2025-0042" & vbLf & "Summe 119,00 EUR"), xml)

        ' PdfPig reads the result back: exactly one embedded file, named factur-x.xml, with the
        ' same bytes, and XMP that declares PDF/A-3 level A with Factur-X data.
        Using doc = UglyToad.PdfPig.PdfDocument.Open(pdf)
            Dim files As IReadOnlyList(Of UglyToad.PdfPig.Content.EmbeddedFile) = Nothing
            Assert.True(doc.Advanced.TryGetEmbeddedFiles(files))
            Dim invoice = Assert.Single(files)
            Assert.Equal("factur-x.xml", invoice.Name)
            Assert.Equal(xml, invoice.Memory.ToArray())
            Dim xmp As UglyToad.PdfPig.Content.XmpMetadata = Nothing
            Assert.True(doc.TryGetXmpMetadata(xmp))
            Dim meta = xmp.GetXDocument().ToString()
            Assert.Contains("<pdfaid:part>3</pdfaid:part>", meta)
            Assert.Contains("<pdfaid:conformance>A</pdfaid:conformance>", meta)
            Assert.Contains("<fx:DocumentFileName>factur-x.xml</fx:DocumentFileName>", meta)
            Assert.Contains("<fx:ConformanceLevel>EN 16931</fx:ConformanceLevel>", meta)
            ' The page text still carries the invoice number, so embedding keeps the visible
            ' content.
            Assert.Contains("RE-2025-0042", doc.GetPage(1).Text)
        End Using
        ' A PDF that already carries an invoice is refused.
        Assert.Throws(Of InvalidOperationException)(Function() New PeldaTec.TelerikInvoicePdfWriter().Embed(pdf, xml))
    End Sub

    <Fact>
    Public Sub WordForm1_replaces_placeholders_also_where_Word_split_them_into_runs()
        Dim template As Byte()
        Using ms As New IO.MemoryStream()
            Using word = WordprocessingDocument.Create(ms, DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
                ' The second paragraph splits #KUNDENNR# across two runs with different
                ' formatting, and the third holds a placeholder that is never replaced.
                word.AddMainDocumentPart().Document = New W.Document(New W.Body(
                    New W.Paragraph(New W.Run(New W.Text("#NAME#"))),
                    New W.Paragraph(New W.Run(New W.Text("Kundennummer #KUN")), New W.Run(New W.RunProperties(New W.Bold()), New W.Text("DENNR#, Datum #DATUM#"))),
                    New W.Paragraph(New W.Run(New W.Text("Bitte nennen Sie #KUNDENNR# bei Zahlungen. #UNBEKANNT# bleibt."))),
                    New W.SectionProperties(New W.PageSize With {.Width = 11906UI, .Height = 16838UI})))
            End Using
            ' ToArray runs after the inner Using has closed the package, so the stream holds the
            ' complete file.
            template = ms.ToArray()
        End Using

        ' GetUninitializedObject makes the form without running its constructor, so no controls or
        ' window exist; SuppressFinalize keeps the finalizer from running on that half-built
        ' object.
        Dim form = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(PeldaTec.WordForm1)), PeldaTec.WordForm1)
        GC.SuppressFinalize(form)
        Dim editor As New Telerik.WinControls.UI.RadRichTextEditor()
        editor.Document = New Telerik.WinForms.Documents.FormatProviders.OpenXml.Docx.DocxFormatProvider().Import(template)
        ' The editor is set through the WithEvents property, so ReplaceAllMatches works on this
        ' document.
        GetType(PeldaTec.WordForm1).GetProperty("RadRichTextEditor1", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).SetValue(form, editor)
        Dim replace = GetType(PeldaTec.WordForm1).GetMethod("ReplaceAllMatches", BindingFlags.Instance Or BindingFlags.NonPublic)
        replace.Invoke(form, New Object() {"#KUNDENNR#", "10042"})
        replace.Invoke(form, New Object() {"#DATUM#", "01.03.2025"})
        ' The line break in the replacement text is expected to become a break within the
        ' paragraph, not a new paragraph.
        replace.Invoke(form, New Object() {"#NAME#", "Muster GmbH" & vbCrLf & "Herr Max Muster"})

        Dim letter = New Telerik.WinForms.Documents.FormatProviders.OpenXml.Docx.DocxFormatProvider().Export(editor.Document)
        Using word = WordprocessingDocument.Open(New IO.MemoryStream(letter), False)
            Dim paragraphs = word.MainDocumentPart.Document.Body.Elements(Of W.Paragraph)().ToList()
            Assert.Equal("Muster GmbHHerr Max Muster", paragraphs(0).InnerText)
            Assert.Single(paragraphs(0).Descendants(Of W.Break)())
            ' The placeholder split across runs is replaced as a whole.
            Assert.Equal("Kundennummer 10042, Datum 01.03.2025", paragraphs(1).InnerText)
            Assert.Equal("Bitte nennen Sie 10042 bei Zahlungen. #UNBEKANNT# bleibt.", paragraphs(2).InnerText)
        End Using
    End Sub

End Class
