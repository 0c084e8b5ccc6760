' Stand-in for Telerik Document Processing, fixed format providers: PDF in (PdfPig: pages, words, attachments) and out (PDFsharp: drawings, attachments, PDF/A with ZUGFeRD metadata), and PDF text out.
Imports System.Globalization
Imports System.IO
Imports System.Security
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Windows
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO
Imports Telerik.Windows.Documents.Common.FormatProviders
Imports Telerik.Windows.Documents.Fixed.FormatProviders.Pdf.Export
Imports Telerik.Windows.Documents.Fixed.Model
Imports Telerik.Windows.Documents.Fixed.Model.EmbeddedFiles
Imports Pig = UglyToad.PdfPig

Namespace Telerik.Windows.Documents.Fixed.FormatProviders.Pdf.Export

    Public Enum PdfComplianceLevel
        None = 0
        PdfA1B
        PdfA2B
        PdfA3B
        PdfA1A
        PdfA2A
        PdfA3A
        PdfA2U
        PdfA3U
    End Enum

    ''' <summary>
    ''' Only the compliance level can be set in this stub. Telerik's PdfExportSettings also carries
    ''' image quality, encryption and password options.
    ''' </summary>
    Public Class PdfExportSettings
        Public Property ComplianceLevel As PdfComplianceLevel = PdfComplianceLevel.None
    End Class

End Namespace

Namespace Telerik.Windows.Documents.Fixed.FormatProviders.Pdf

    Public Class PdfFormatProvider
        Inherits FormatProviderBase(Of RadFixedDocument)

        Private Const DipToPoint As Double = 72.0 / 96.0

        Public Property ExportSettings As New PdfExportSettings()

        ''' <summary>
        ''' Only each page's size, its words with their boxes, its text in content order and the
        ''' document's attachments are read here. Telerik's importer builds full page content, with
        ''' text fragments, paths, images and annotations.
        ''' </summary>
        Protected Overrides Function ImportCore(input As Byte()) As RadFixedDocument
            Dim doc As New RadFixedDocument With {.Source = input}
            Using pdf = Pig.PdfDocument.Open(input)
                For Each p In pdf.GetPages()
                    Dim k = 1 / DipToPoint
                    Dim page As New RadFixedPage With {.Size = New Size(p.Width * k, p.Height * k)}
                    For Each w In p.GetWords()
                        Dim b = w.BoundingBox
                        page.Words.Add(New FixedWord With {.Text = w.Text, .Bounds = New Rect(b.Left * k, (p.Height - b.Top) * k, Math.Max(b.Width, 0) * k, Math.Max(b.Height, 0) * k)})
                    Next
                    page.Text = Pig.DocumentLayoutAnalysis.TextExtractor.ContentOrderTextExtractor.GetText(p, True)
                    doc.AddPage(page)
                Next
                Dim files As IReadOnlyList(Of Pig.Content.EmbeddedFile) = Nothing
                If pdf.Advanced.TryGetEmbeddedFiles(files) Then
                    For Each f In files
                        doc.EmbeddedFiles.AddImported(If(f.FileSpecification, f.Name), f.Memory.ToArray())
                    Next
                End If
            End Using
            Return doc
        End Function

        Public Sub Export(document As RadFixedDocument, output As Stream, Optional timeout As TimeSpan? = Nothing)
            If output Is Nothing Then Throw New ArgumentNullException(NameOf(output))
            Dim bytes = Export(document, timeout)
            output.Write(bytes, 0, bytes.Length)
        End Sub

        Public Function Export(document As RadFixedDocument, Optional timeout As TimeSpan? = Nothing) As Byte()
            If document Is Nothing Then Throw New ArgumentNullException(NameOf(document))
            Dim level = If(ExportSettings Is Nothing, PdfComplianceLevel.None, ExportSettings.ComplianceLevel)
            Return Helpers.WithTimeout(Function() Write(document, level), timeout)
        End Function

        ''' <summary>
        ''' A document that came from Import is reopened from its original bytes, and only
        ''' rectangles and new attachments are added on top, so other changes to its model do not
        ''' reach the output. A document built without Import gets blank pages with only its
        ''' rectangles drawn. Telerik's exporter writes the whole document from its model instead.
        ''' </summary>
        Private Shared Function Write(document As RadFixedDocument, level As PdfComplianceLevel) As Byte()
            Helpers.EnsureFonts()
            Dim pdf As PdfDocument
            If document.Source IsNot Nothing Then
                pdf = PdfReader.Open(New MemoryStream(document.Source, False), PdfDocumentOpenMode.Modify)
            Else
                pdf = New PdfDocument()
                For Each p In document.Pages
                    Dim page = pdf.AddPage()
                    page.Width = XUnit.FromPoint(p.Size.Width * DipToPoint)
                    page.Height = XUnit.FromPoint(p.Size.Height * DipToPoint)
                Next
            End If
            Using pdf
                For Each p In document.Pages
                    If p.Rectangles.Count = 0 OrElse p.Index >= pdf.PageCount Then Continue For
                    Using g = XGraphics.FromPdfPage(pdf.Pages(p.Index), XGraphicsPdfPageOptions.Append)
                        Dim pen As New XPen(XColors.Black, DipToPoint)
                        For Each r In p.Rectangles
                            g.DrawRectangle(pen, XBrushes.Black, r.X * DipToPoint, r.Y * DipToPoint, r.Width * DipToPoint, r.Height * DipToPoint)
                        Next
                    End Using
                Next

                Dim added As New List(Of String)
                For Each f In document.EmbeddedFiles
                    If f.Imported Then Continue For
                    pdf.AddEmbeddedFile(f.Name, New MemoryStream(f.Data, False))
                    added.Add(f.Name)
                Next
                Dim pdfA = level <> PdfComplianceLevel.None
                If pdfA Then
                    pdf.Version = Math.Max(pdf.Version, If(PartOf(level) = 1, 14, 17))
                    pdf.SetPdfA()
                End If
                If added.Count > 0 Then DescribeAttachments(pdf, added, document.EmbeddedFiles.ZugferdLevel, pdfA)

                Dim saved As Byte()
                Using ms As New MemoryStream()
                    pdf.Save(ms, False)
                    saved = ms.ToArray()
                End Using
                If Not pdfA Then Return saved
                Return ReplaceMetadata(saved, level, document.EmbeddedFiles.ZugferdLevel)
            End Using
        End Function

        Private Shared Function PartOf(level As PdfComplianceLevel) As Integer
            Return CInt(level.ToString().Substring(4, 1))
        End Function

        ''' <summary>Gives each new attachment its MIME type and relationship and lists it in the catalog's /AF, as PDF/A-3 asks.</summary>
        Private Shared Sub DescribeAttachments(pdf As PdfDocument, names As List(Of String), invoiceLevel As ZugferdConformanceLevel?, pdfA As Boolean)
            Dim catalog = pdf.Internals.Catalog
            Dim tree = catalog.Elements.GetDictionary("/Names")?.Elements.GetDictionary("/EmbeddedFiles")
            Dim pairs = tree?.Elements.GetArray("/Names")
            If pairs Is Nothing Then Return
            Dim af = If(catalog.Elements.GetArray("/AF"), New PdfArray(pdf))
            For i = 0 To pairs.Elements.Count - 2 Step 2
                Dim name = pairs.Elements.GetString(i)
                If Not names.Contains(name) Then Continue For
                Dim specRef = TryCast(pairs.Elements(i + 1), PdfSharp.Pdf.Advanced.PdfReference)
                Dim spec = If(specRef IsNot Nothing, TryCast(specRef.Value, PdfDictionary), TryCast(pairs.Elements(i + 1), PdfDictionary))
                If spec Is Nothing Then Continue For
                Dim isInvoice = invoiceLevel.HasValue AndAlso name = EmbeddedFilesCollection.InvoiceFileName(invoiceLevel.Value)
                Dim isXml = name.EndsWith(".xml", StringComparison.OrdinalIgnoreCase)
                spec.Elements.SetName("/AFRelationship", If(isInvoice, If(invoiceLevel.Value = ZugferdConformanceLevel.Minimum, "/Data", "/Alternative"), "/Unspecified"))
                If isInvoice Then spec.Elements.SetString("/Desc", "Factur-X/ZUGFeRD invoice")
                Dim ef = spec.Elements.GetDictionary("/EF")
                Dim streamRef = TryCast(ef?.Elements("/F"), PdfSharp.Pdf.Advanced.PdfReference)
                Dim stream = TryCast(streamRef?.Value, PdfDictionary)
                If stream IsNot Nothing Then stream.Elements.SetName("/Subtype", If(isXml, "/text/xml", "/application/octet-stream"))
                If specRef IsNot Nothing Then af.Elements.Add(specRef)
            Next
            If af.Elements.Count > 0 Then catalog.Elements("/AF") = af
        End Sub

        ''' <summary>
        ''' PDFsharp writes its own XMP packet on save; the PDF/A part and conformance asked for, and the ZUGFeRD
        ''' (Factur-X) description of the invoice, are written as an incremental update that replaces that packet.
        ''' </summary>
        Private Shared Function ReplaceMetadata(saved As Byte(), level As PdfComplianceLevel, invoiceLevel As ZugferdConformanceLevel?) As Byte()
            Dim metaNumber, metaGeneration As Integer
            Dim producer, creator, title As String
            Dim created, modified As DateTime
            Using check = PdfReader.Open(New MemoryStream(saved, False), PdfDocumentOpenMode.ReadOnly)
                Dim metaRef = check.Internals.Catalog.Elements.GetReference("/Metadata")
                If metaRef Is Nothing Then Return saved
                metaNumber = metaRef.ObjectID.ObjectNumber
                metaGeneration = metaRef.ObjectID.GenerationNumber
                producer = check.Info.Producer
                creator = check.Info.Creator
                title = check.Info.Title
                created = check.Info.CreationDate
                modified = check.Info.ModificationDate
            End Using
            If modified = DateTime.MinValue Then modified = created

            Dim tail = Encoding.ASCII.GetString(saved, Math.Max(0, saved.Length - 4096), Math.Min(4096, saved.Length))
            Dim trailer = Regex.Match(tail, "trailer\s*<<(.*?)>>\s*(?:%[^\n]*\n)?\s*startxref\s+(\d+)", RegexOptions.Singleline Or RegexOptions.RightToLeft)
            If Not trailer.Success Then Return saved
            Dim dict = trailer.Groups(1).Value
            Dim size = Regex.Match(dict, "/Size\s+(\d+)")
            Dim root = Regex.Match(dict, "/Root\s+\d+\s+\d+\s+R")
            If Not size.Success OrElse Not root.Success Then Return saved
            Dim info = Regex.Match(dict, "/Info\s+\d+\s+\d+\s+R")
            Dim id = Regex.Match(dict, "/ID\s*\[[^\]]*\]")

            Dim xmp = Encoding.UTF8.GetBytes(BuildXmp(level, invoiceLevel, producer, creator, title, created, modified))
            Using ms As New MemoryStream()
                ms.Write(saved, 0, saved.Length)
                If saved(saved.Length - 1) <> 10 Then ms.WriteByte(10)
                Dim objOffset = ms.Position
                Dim head = Encoding.ASCII.GetBytes(String.Format(CultureInfo.InvariantCulture,
                    "{0} {1} obj" & vbLf & "<</Type/Metadata/Subtype/XML/Length {2}>>" & vbLf & "stream" & vbLf, metaNumber, metaGeneration, xmp.Length))
                ms.Write(head, 0, head.Length)
                ms.Write(xmp, 0, xmp.Length)
                Dim endObj = Encoding.ASCII.GetBytes(vbLf & "endstream" & vbLf & "endobj" & vbLf)
                ms.Write(endObj, 0, endObj.Length)
                Dim xrefOffset = ms.Position
                Dim sb As New StringBuilder()
                sb.Append("xref" & vbLf)
                sb.AppendFormat(CultureInfo.InvariantCulture, "{0} 1" & vbLf, metaNumber)
                sb.AppendFormat(CultureInfo.InvariantCulture, "{0:D10} {1:D5} n " & vbLf, objOffset, metaGeneration)
                sb.Append("trailer" & vbLf & "<<")
                sb.Append(size.Value).Append(root.Value)
                If info.Success Then sb.Append(info.Value)
                If id.Success Then sb.Append(id.Value)
                sb.AppendFormat(CultureInfo.InvariantCulture, "/Prev {0}>>" & vbLf, trailer.Groups(2).Value)
                sb.AppendFormat(CultureInfo.InvariantCulture, "startxref" & vbLf & "{0}" & vbLf & "%%EOF" & vbLf, xrefOffset)
                Dim tailBytes = Encoding.ASCII.GetBytes(sb.ToString())
                ms.Write(tailBytes, 0, tailBytes.Length)
                Return ms.ToArray()
            End Using
        End Function

        Private Shared Function XmpDate(d As DateTime) As String
            Return d.ToString("yyyy-MM-dd'T'HH:mm:ssK", CultureInfo.InvariantCulture)
        End Function

        Private Shared Function BuildXmp(level As PdfComplianceLevel, invoiceLevel As ZugferdConformanceLevel?, producer As String, creator As String, title As String, created As DateTime, modified As DateTime) As String
            Dim name = level.ToString()
            Dim x As New StringBuilder()
            x.Append("<?xpacket begin=""" & ChrW(&HFEFF) & """ id=""W5M0MpCehiHzreSzNTczkc9d""?>" & vbLf)
            x.Append("<x:xmpmeta xmlns:x=""adobe:ns:meta/"">" & vbLf)
            x.Append("<rdf:RDF xmlns:rdf=""http://www.w3.org/1999/02/22-rdf-syntax-ns#"">" & vbLf)
            x.Append("<rdf:Description rdf:about="""" xmlns:pdfaid=""http://www.aiim.org/pdfa/ns/id/"">")
            x.Append("<pdfaid:part>").Append(name.Substring(4, 1)).Append("</pdfaid:part>")
            x.Append("<pdfaid:conformance>").Append(name.Substring(5, 1)).Append("</pdfaid:conformance>")
            x.Append("</rdf:Description>" & vbLf)
            x.Append("<rdf:Description rdf:about="""" xmlns:dc=""http://purl.org/dc/elements/1.1/""><dc:format>application/pdf</dc:format>")
            If Not String.IsNullOrEmpty(title) Then x.Append("<dc:title><rdf:Alt><rdf:li xml:lang=""x-default"">").Append(SecurityElement.Escape(title)).Append("</rdf:li></rdf:Alt></dc:title>")
            x.Append("</rdf:Description>" & vbLf)
            x.Append("<rdf:Description rdf:about="""" xmlns:pdf=""http://ns.adobe.com/pdf/1.3/"">")
            If Not String.IsNullOrEmpty(producer) Then x.Append("<pdf:Producer>").Append(SecurityElement.Escape(producer)).Append("</pdf:Producer>")
            x.Append("</rdf:Description>" & vbLf)
            x.Append("<rdf:Description rdf:about="""" xmlns:xmp=""http://ns.adobe.com/xap/1.0/"">")
            If Not String.IsNullOrEmpty(creator) Then x.Append("<xmp:CreatorTool>").Append(SecurityElement.Escape(creator)).Append("</xmp:CreatorTool>")
            If created <> DateTime.MinValue Then x.Append("<xmp:CreateDate>").Append(XmpDate(created)).Append("</xmp:CreateDate>")
            If modified <> DateTime.MinValue Then x.Append("<xmp:ModifyDate>").Append(XmpDate(modified)).Append("</xmp:ModifyDate>")
            x.Append("</rdf:Description>" & vbLf)
            If invoiceLevel.HasValue Then
                Const Fx = "urn:factur-x:pdfa:CrossIndustryDocument:invoice:1p0#"
                x.Append("<rdf:Description rdf:about="""" xmlns:fx=""").Append(Fx).Append(""">")
                x.Append("<fx:DocumentType>INVOICE</fx:DocumentType>")
                x.Append("<fx:DocumentFileName>").Append(EmbeddedFilesCollection.InvoiceFileName(invoiceLevel.Value)).Append("</fx:DocumentFileName>")
                x.Append("<fx:Version>1.0</fx:Version>")
                x.Append("<fx:ConformanceLevel>").Append(ConformanceName(invoiceLevel.Value)).Append("</fx:ConformanceLevel>")
                x.Append("</rdf:Description>" & vbLf)
                x.Append("<rdf:Description rdf:about="""" xmlns:pdfaExtension=""http://www.aiim.org/pdfa/ns/extension/"" xmlns:pdfaSchema=""http://www.aiim.org/pdfa/ns/schema#"" xmlns:pdfaProperty=""http://www.aiim.org/pdfa/ns/property#"">")
                x.Append("<pdfaExtension:schemas><rdf:Bag><rdf:li rdf:parseType=""Resource"">")
                x.Append("<pdfaSchema:schema>Factur-X PDFA Extension Schema</pdfaSchema:schema>")
                x.Append("<pdfaSchema:namespaceURI>").Append(Fx).Append("</pdfaSchema:namespaceURI>")
                x.Append("<pdfaSchema:prefix>fx</pdfaSchema:prefix><pdfaSchema:property><rdf:Seq>")
                For Each p In {({"DocumentFileName", "The name of the embedded XML document"}),
                               ({"DocumentType", "The type of the hybrid document in capital letters, e.g. INVOICE or ORDER"}),
                               ({"Version", "The actual version of the standard applying to the embedded XML document"}),
                               ({"ConformanceLevel", "The conformance level of the embedded XML document"})}
                    x.Append("<rdf:li rdf:parseType=""Resource""><pdfaProperty:name>").Append(p(0)).Append("</pdfaProperty:name>")
                    x.Append("<pdfaProperty:valueType>Text</pdfaProperty:valueType><pdfaProperty:category>external</pdfaProperty:category>")
                    x.Append("<pdfaProperty:description>").Append(p(1)).Append("</pdfaProperty:description></rdf:li>")
                Next
                x.Append("</rdf:Seq></pdfaSchema:property></rdf:li></rdf:Bag></pdfaExtension:schemas></rdf:Description>" & vbLf)
            End If
            x.Append("</rdf:RDF>" & vbLf & "</x:xmpmeta>" & vbLf)
            x.Append("<?xpacket end=""w""?>")
            Return x.ToString()
        End Function

        Private Shared Function ConformanceName(level As ZugferdConformanceLevel) As String
            Select Case level
                Case ZugferdConformanceLevel.Minimum : Return "MINIMUM"
                Case ZugferdConformanceLevel.Basic : Return "BASIC"
                Case ZugferdConformanceLevel.Comfort : Return "EN 16931"
                Case ZugferdConformanceLevel.Extended : Return "EXTENDED"
                Case Else : Return "XRECHNUNG"
            End Select
        End Function

    End Class

End Namespace

Namespace Telerik.Windows.Documents.Fixed.FormatProviders.Text

    ''' <summary>The text of a PDF's pages in reading order, pages one after another.</summary>
    Public Class TextFormatProvider

        Public Function Export(document As RadFixedDocument, Optional timeout As TimeSpan? = Nothing) As String
            If document Is Nothing Then Throw New ArgumentNullException(NameOf(document))
            Return Helpers.WithTimeout(Function() String.Join(vbCrLf, document.Pages.Select(Function(p) p.Text)), timeout)
        End Function

    End Class

End Namespace
