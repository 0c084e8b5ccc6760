' Turns a frozen invoice snapshot and a rendered report PDF into a PDF with embedded Factur-X XML,
' and checks each stage before returning it. The constructor deep-copies the invoice and resolves
' the paths once. CreateValidatedPdf writes XML from the snapshot, reads it back and compares key
' values, then embeds the XML bytes into the report PDF. It writes the result to disk and passes
' both files to the injected validator. Each call works in its own new folder under the output
' root, which also holds the validator's logs.
Imports System.IO
Imports WellaRia.FacturX

''' <summary>Erzeugt Factur-X-XML, bettet es in die Report-PDF ein und prueft das Ergebnis.</summary>
Public NotInheritable Class FacturXReport5InvoiceProcessor
    Implements IReport5InvoiceProcessor

    Private ReadOnly snapshot As InvoiceSnapshot
    Private ReadOnly licenseFile As String
    Private ReadOnly workRoot As String
    Private ReadOnly validator As IInvoiceDocumentValidator

    Public Sub New(invoice As InvoiceSnapshot, licensePath As String, outputRoot As String, documentValidator As IInvoiceDocumentValidator)
        If invoice Is Nothing OrElse documentValidator Is Nothing Then Throw New ArgumentNullException("Rechnung/Pruefung")
        ' The deep copy means later changes to the caller's invoice cannot alter what is written
        ' or compared; every check below runs against this copy.
        snapshot = invoice.DeepCopy()
        ' Resolved once here, so relative paths keep their meaning even if the current directory
        ' changes later.
        licenseFile = Path.GetFullPath(licensePath)
        workRoot = Path.GetFullPath(outputRoot)
        validator = documentValidator
    End Sub

    Public Function CreateValidatedPdf(invoiceNumber As String, reportPdf As Byte()) As Byte() Implements IReport5InvoiceProcessor.CreateValidatedPdf
        ' Prevents pairing a report PDF with the wrong frozen data.
        If invoiceNumber <> snapshot.Number Then Throw New InvalidOperationException("Rechnungsnummer und eingefrorene Daten stimmen nicht ueberein.")
        If reportPdf Is Nothing OrElse reportPdf.Length = 0 Then Throw New InvalidOperationException("Reporting-PDF fehlt.")
        ' The GUID in format "N" gives each call its own folder, so repeated runs for the same
        ' invoice number never overwrite each other's files or logs.
        Dim targetDirectory = Path.Combine(workRoot, snapshot.Number & "-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(targetDirectory)
        Dim xmlPath = Path.Combine(targetDirectory, "factur-x.xml")
        Dim pdfPath = Path.Combine(targetDirectory, "rechnung.pdf")
        Try
            ' Trimming makes a whitespace-only license file count as missing.
            Dim licTxt As String = File.ReadAllText(licenseFile).Trim()
            If licTxt = "" Then Throw New InvalidOperationException("Lokale WellaRia-Lizenz fehlt.")
            Try
                FacturXInvoice.SetLicense(licTxt)
            Finally
                licTxt = Nothing
            End Try
            Dim writer = New FacturXInvoiceWriter()
            writer.Write(snapshot, xmlPath)
            ' This round-trip check compares number, line count, gross and tax total. It catches
            ' writer output that does not match the snapshot before anything is embedded.
            Dim invRead = FacturXInvoice.Load(xmlPath)
            If invRead.InvoiceNo <> snapshot.Number OrElse invRead.TradeLineItems.Count <> snapshot.Lines.Count OrElse
                    invRead.GrandTotalAmount <> snapshot.Gross OrElse invRead.TaxTotalAmount <> snapshot.Tax Then
                Throw New InvalidOperationException("XML-Ruecklesetest fehlgeschlagen.")
            End If
            ' The untouched input PDF is kept beside the result, so the folder documents both.
            File.WriteAllBytes(Path.Combine(targetDirectory, "report-sicht.pdf"), reportPdf)
            Dim pdfWriter = New TelerikInvoicePdfWriter()
            ' The embedded XML is read from the file that just passed the round-trip check; it is
            ' not regenerated.
            Dim validatedPdf = pdfWriter.Embed(reportPdf, File.ReadAllBytes(xmlPath))
            File.WriteAllBytes(pdfPath, validatedPdf)
            ' The validator reads the files on disk and writes its logs into the same folder. The
            ' PDF is returned only if this call returns normally.
            validator.Validate(xmlPath, pdfPath, targetDirectory)
            Return validatedPdf
        Catch ex As Exception
            ' Every failure, including the checks above, reaches the caller as one exception type.
            ' It carries only the original type name and the folder where the XML, PDFs and logs
            ' remain.
            Throw New InvalidOperationException($"ZUGFeRD-Erzeugung oder Pruefung fehlgeschlagen ({ex.GetType().Name}). Pruefprotokolle: {targetDirectory}")
        End Try
    End Function
End Class
