' Stands in for the Mustang validator's PDF check: a PDF/A-3 with the invoice XML embedded as an associated file and described in the XMP metadata.
Imports UglyToad.PdfPig
Imports UglyToad.PdfPig.Content
Imports UglyToad.PdfPig.Tokens

Public Class PdfCheck

    Private Shared ReadOnly InvoiceNames As String() = {"factur-x.xml", "zugferd-invoice.xml", "xrechnung.xml"}
    Private Shared ReadOnly PdfAId As XNamespace = "http://www.aiim.org/pdfa/ns/id/"
    Private Shared ReadOnly PdfASchema As XNamespace = "http://www.aiim.org/pdfa/ns/schema#"
    Private Shared ReadOnly InvoiceSchemas As XNamespace() = {
        "urn:factur-x:pdfa:CrossIndustryDocument:invoice:1p0#",
        "urn:zugferd:pdfa:CrossIndustryDocument:invoice:2p0#",
        "urn:ferd:pdfa:CrossIndustryDocument:invoice:1p0#"}

    Public ReadOnly Property Findings As New List(Of Finding)
    Public Property Fired As Integer
    Public Property PdfVersion As String = ""
    Public Property PdfAPart As String = ""
    Public Property PdfAConformance As String = ""
    Public Property EmbeddedName As String = ""
    Public Property XmpConformanceLevel As String = ""
    ''' <summary>The embedded invoice XML, or Nothing when none was found.</summary>
    Public Property InvoiceXml As Byte()

    Public ReadOnly Property Errors As Integer
        Get
            Return Findings.Where(Function(f) f.Severity = "error").Count()
        End Get
    End Property

    ''' <summary>
    ''' Only a few points are checked here: the header, encryption, the PDF/A and invoice entries in
    ''' XMP, the embedded invoice and its /AF entry. The Mustang validator runs a full PDF/A
    ''' conformance check, so a file that passes here can still be reported invalid there.
    ''' </summary>
    Public Sub Check(content As Byte())
        If Not Rule("PDF-HEADER", content.Length >= 8 AndAlso Encoding.ASCII.GetString(content, 0, 5) = "%PDF-", "/", "Die Datei beginnt nicht mit einem PDF-Kopf.") Then Return
        Dim document As PdfDocument
        Try
            document = PdfDocument.Open(content)
        Catch ex As Exception
            Add("error", "PDF-PARSE", "/", "Das PDF lässt sich nicht lesen: " & ex.Message)
            Return
        End Try
        Using document
            PdfVersion = document.Version.ToString("0.0", Globalization.CultureInfo.InvariantCulture)
            If Not Rule("PDFA-ENCRYPT", Not document.IsEncrypted, "/trailer/Encrypt", "Ein PDF/A darf nicht verschlüsselt sein.") Then Return

            ' PDF/A identification and the invoice properties in the XMP metadata.
            Dim metadata As XmpMetadata = Nothing
            Dim xmp As XDocument = Nothing
            If document.TryGetXmpMetadata(metadata) Then
                Try
                    xmp = metadata.GetXDocument()
                Catch ex As Exception
                    Add("error", "PDFA-XMP", "/Catalog/Metadata", "Die XMP-Metadaten sind kein gültiges XML: " & ex.Message)
                End Try
            End If
            Rule("PDFA-XMP", xmp IsNot Nothing, "/Catalog/Metadata", "Die XMP-Metadaten fehlen.")
            Dim invoiceSchema As XNamespace = Nothing
            Dim fileNameInXmp As String = ""
            If xmp IsNot Nothing Then
                PdfAPart = XmpValue(xmp, PdfAId + "part")
                PdfAConformance = XmpValue(xmp, PdfAId + "conformance")
                Rule("PDFA-PART", PdfAPart = "3", "/Catalog/Metadata/pdfaid:part", "Das PDF ist nicht als PDF/A-3 ausgewiesen (pdfaid:part = '" & PdfAPart & "').")
                Rule("PDFA-CONFORMANCE", PdfAConformance = "A" OrElse PdfAConformance = "B" OrElse PdfAConformance = "U", "/Catalog/Metadata/pdfaid:conformance", "Die PDF/A-Konformitätsstufe fehlt oder ist ungültig: '" & PdfAConformance & "'.")
                invoiceSchema = InvoiceSchemas.FirstOrDefault(Function(ns) XmpValue(xmp, ns + "DocumentFileName") <> "")
                If Rule("FX-XMP", invoiceSchema IsNot Nothing, "/Catalog/Metadata", "Die XMP-Metadaten beschreiben keine eingebettete Rechnung (DocumentFileName, DocumentType, Version, ConformanceLevel).") Then
                    fileNameInXmp = XmpValue(xmp, invoiceSchema + "DocumentFileName")
                    XmpConformanceLevel = XmpValue(xmp, invoiceSchema + "ConformanceLevel")
                    Rule("FX-XMP-TYPE", XmpValue(xmp, invoiceSchema + "DocumentType") = "INVOICE", "/Catalog/Metadata/DocumentType", "DocumentType in den XMP-Metadaten ist nicht INVOICE.")
                    Rule("FX-XMP-VERSION", XmpValue(xmp, invoiceSchema + "Version") <> "", "/Catalog/Metadata/Version", "Die Version in den XMP-Metadaten fehlt.")
                    Rule("FX-XMP-LEVEL", XmpConformanceLevel <> "", "/Catalog/Metadata/ConformanceLevel", "Die ConformanceLevel in den XMP-Metadaten fehlt.")
                    ' A PDF/A file has to declare every schema it uses that the standard does not know.
                    Dim declared As Boolean = xmp.Descendants(PdfASchema + "namespaceURI").Any(Function(e) e.Value.Trim() = invoiceSchema.NamespaceName) OrElse
                        xmp.Descendants().Any(Function(e) e.Attribute(PdfASchema + "namespaceURI")?.Value = invoiceSchema.NamespaceName)
                    Rule("PDFA-XMP-EXTENSION", declared, "/Catalog/Metadata/pdfaExtension:schemas", "Das Schema " & invoiceSchema.NamespaceName & " ist nicht als PDF/A-Erweiterungsschema beschrieben.")
                End If
            End If

            ' The invoice as an embedded file.
            Dim files As IReadOnlyList(Of EmbeddedFile) = Nothing
            Dim invoice As EmbeddedFile = Nothing
            If document.Advanced.TryGetEmbeddedFiles(files) Then
                invoice = files.FirstOrDefault(Function(f) InvoiceNames.Contains(If(f.Name, "").ToLowerInvariant()) OrElse InvoiceNames.Contains(If(f.FileSpecification, "").ToLowerInvariant()))
            End If
            If Not Rule("FX-EMBEDDED", invoice IsNot Nothing, "/Catalog/Names/EmbeddedFiles", "Im PDF ist keine Rechnung eingebettet (erwartet " & String.Join(", ", InvoiceNames) & ").") Then Return
            EmbeddedName = If(InvoiceNames.Contains(If(invoice.Name, "").ToLowerInvariant()), invoice.Name, invoice.FileSpecification)
            InvoiceXml = invoice.Memory.ToArray()
            Rule("FX-EMBEDDED", InvoiceXml.Length > 0, "/Catalog/Names/EmbeddedFiles/" & EmbeddedName, "Die eingebettete Rechnung ist leer.")
            If invoiceSchema IsNot Nothing Then Rule("FX-XMP-FILENAME", fileNameInXmp = EmbeddedName, "/Catalog/Metadata/DocumentFileName", "DocumentFileName in den XMP-Metadaten ('" & fileNameInXmp & "') ist nicht der Name der eingebetteten Datei ('" & EmbeddedName & "').")

            ' PDF/A-3 asks for the embedded file as an associated file of the document, with its relationship.
            Dim catalog As DictionaryToken = document.Structure.Catalog.CatalogDictionary
            Dim associated As ArrayToken = TryCast(Resolve(document, Entry(catalog, "AF")), ArrayToken)
            Dim spec As DictionaryToken = Nothing
            If associated IsNot Nothing Then
                spec = associated.Data.Select(Function(t) TryCast(Resolve(document, t), DictionaryToken)).FirstOrDefault(Function(d) d IsNot Nothing AndAlso (StringOf(Resolve(document, Entry(d, "UF"))) = EmbeddedName OrElse StringOf(Resolve(document, Entry(d, "F"))) = EmbeddedName))
            End If
            If Rule("PDFA-AF", spec IsNot Nothing, "/Catalog/AF", "Die eingebettete Rechnung ist nicht im Dokumentkatalog unter /AF als zugeordnete Datei eingetragen.") Then
                Dim relationship As String = StringOf(Resolve(document, Entry(spec, "AFRelationship")))
                Rule("PDFA-AFRELATIONSHIP", relationship = "Data" OrElse relationship = "Source" OrElse relationship = "Alternative", "/Catalog/AF/AFRelationship", "Die Beziehung der eingebetteten Rechnung (AFRelationship) fehlt oder ist ungültig: '" & relationship & "'.")
            End If
        End Using
    End Sub

    ''' <summary>A property from the XMP packet, written as an element or as an attribute of rdf:Description.</summary>
    Private Shared Function XmpValue(xmp As XDocument, name As XName) As String
        Dim element As XElement = xmp.Descendants(name).FirstOrDefault()
        If element IsNot Nothing Then Return element.Value.Trim()
        Dim attribute As XAttribute = xmp.Descendants().Select(Function(e) e.Attribute(name)).FirstOrDefault(Function(a) a IsNot Nothing)
        Return If(attribute Is Nothing, "", attribute.Value.Trim())
    End Function

    Private Shared Function Entry(dictionary As DictionaryToken, key As String) As IToken
        Dim value As IToken = Nothing
        If dictionary IsNot Nothing AndAlso dictionary.TryGet(NameToken.Create(key), value) Then Return value
        Return Nothing
    End Function

    Private Shared Function Resolve(document As PdfDocument, token As IToken) As IToken
        Dim reference As IndirectReferenceToken = TryCast(token, IndirectReferenceToken)
        Dim guard As Integer = 0
        While reference IsNot Nothing AndAlso guard < 16
            token = document.Structure.GetObject(reference.Data).Data
            reference = TryCast(token, IndirectReferenceToken)
            guard += 1
        End While
        Return token
    End Function

    Private Shared Function StringOf(token As IToken) As String
        If TypeOf token Is StringToken Then Return DirectCast(token, StringToken).Data
        If TypeOf token Is HexToken Then Return DirectCast(token, HexToken).Data
        If TypeOf token Is NameToken Then Return DirectCast(token, NameToken).Data
        Return ""
    End Function

    Private Function Rule(id As String, ok As Boolean, at As String, message As String) As Boolean
        Fired += 1
        If Not ok Then Add("error", id, at, message)
        Return ok
    End Function

    Public Sub Add(severity As String, id As String, at As String, message As String)
        Findings.Add(New Finding With {.Severity = severity, .Rule = id, .Location = at, .Text = message})
    End Sub

End Class
