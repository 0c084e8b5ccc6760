' Embeds invoice XML as a ZUGFeRD attachment into an existing PDF using Telerik's fixed-document
' model. Embed imports the PDF, refuses one that already carries an invoice, adds the XML at
' Comfort conformance and returns the bytes re-exported as PDF/A-3a. Import and export each allow
' 60 seconds.
Imports Telerik.Windows.Documents.Fixed.FormatProviders.Pdf
Imports Telerik.Windows.Documents.Fixed.FormatProviders.Pdf.Export
Imports Telerik.Windows.Documents.Fixed.Model
Imports Telerik.Windows.Documents.Fixed.Model.EmbeddedFiles

Public NotInheritable Class TelerikInvoicePdfWriter
    Public Function Embed(reportPdf() As Byte, invoiceXml() As Byte) As Byte()
        ' Either array being Nothing or empty throws. The trailing length check runs only after
        ' the left part has confirmed invoiceXml is not Nothing.
        If Not (Not reportPdf Is Nothing AndAlso reportPdf.Length <> 0 AndAlso Not invoiceXml Is Nothing) OrElse invoiceXml.Length = 0 Then Throw New ArgumentException("PDF und Rechnungs-XML erforderlich.")
        Dim provider = New PdfFormatProvider()
        provider.ExportSettings.ComplianceLevel = PdfComplianceLevel.PdfA3A
        Dim document As RadFixedDocument = provider.Import(reportPdf, TimeSpan.FromSeconds(60))
        If document.EmbeddedFiles.ContainsZugferdInvoice Then Throw New InvalidOperationException("PDF enthaelt bereits Rechnungs-XML.")
        document.EmbeddedFiles.AddZugferdInvoice(invoiceXml, ZugferdConformanceLevel.Comfort)
        Return provider.Export(document, TimeSpan.FromSeconds(60))
    End Function
End Class
