''' <summary>
''' Orchestriert den fertigen TEST-Ablauf isoliert unter Tests:
''' TEST-XML erzeugen, Report5/ZUGFeRD rendern, lokal pruefen und erst
''' danach auf TEST-Korrekturrechnung-zu-*.pdf umbenennen.
''' </summary>
Public NotInheritable Class Report5FullCancellationPdfTest

    ''' <summary>
    ''' Builds the test PDF in a fresh subfolder and renames the pending file only after the
    ''' validator returns, so a PDF with the final name exists only after validation passed. Any
    ''' failure is rethrown as InvalidOperationException naming the exception type and the folder,
    ''' which is left on disk with its intermediate files.
    ''' </summary>
    Public Function CreateValidatedTestPdf(original As InvoiceSnapshot,
                                           cancellationDate As Date,
                                           licensePath As String,
                                           testRoot As String,
                                           validator As IInvoiceDocumentValidator) _
        As String

        If validator Is Nothing Then Throw New ArgumentNullException(NameOf(validator))

        ' Trailing separators are removed so the suffix test works with or without a final slash.
        ' Only roots ending in the fixed three-level test subfolder pass, compared
        ' case-insensitively.
        Dim normalizedRoot = IO.Path.GetFullPath(testRoot).TrimEnd(IO.Path.DirectorySeparatorChar)
        Dim expectedEnding = IO.Path.Combine("Arbeit", "Korrekturen", "R26110873")
        If Not normalizedRoot.EndsWith(IO.Path.DirectorySeparatorChar & expectedEnding,
                                       StringComparison.OrdinalIgnoreCase) Then _
            Throw New InvalidOperationException("Nur der Korrektur-Testordner fuer R26110873 ist freigegeben.")

        ' A new GUID-named folder per run keeps runs from overwriting each other's files.
        Dim testFolder = IO.Path.Combine(normalizedRoot, "PDF-TEST-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(testFolder)
        Try
            Dim licenseKey = IO.File.ReadAllText(licensePath).Trim()
            ' The local key variable is cleared right after the license call, even if SetLicense
            ' throws.
            Try
                WellaRia.FacturX.FacturXInvoice.SetLicense(licenseKey)
            Finally
                licenseKey = Nothing
            End Try

            Dim testXml = IO.Path.Combine(testFolder, "TEST-STORNO-R26110873.xml")
            Dim writer As New FacturXInvoiceWriter
            Dim cancellation = writer.WriteFullCancellationTest(original, cancellationDate, testXml)
            Dim reportBytes As Byte(), zugferdBytes As Byte(), pendingPdf As String
            Using report = Report5.CreateFullCancellationTest(cancellation)
                Using report.BeginPdfEuroFallback()
                    Dim processor As New Telerik.Reporting.Processing.ReportProcessor
                    Dim result = processor.RenderReport("PDF",
                        New Telerik.Reporting.InstanceReportSource With {.ReportDocument = report}, Nothing)
                    If result.HasErrors Then _
                        Throw New InvalidOperationException("Report5-Test-PDF konnte nicht gerendert werden.")
                    reportBytes = result.DocumentBytes
                End Using
            End Using
            ' Written before embedding, so the plain report PDF stays in the folder even when a
            ' later step fails.
            IO.File.WriteAllBytes(IO.Path.Combine(testFolder, "report-sicht.pdf"), reportBytes)
            zugferdBytes = New TelerikInvoicePdfWriter().Embed(reportBytes, IO.File.ReadAllBytes(testXml))
            pendingPdf = IO.Path.Combine(testFolder, "pending-zugferd.pdf")
            IO.File.WriteAllBytes(pendingPdf, zugferdBytes)
            validator.Validate(testXml, pendingPdf, testFolder)

            Dim finalPdf = IO.Path.Combine(testFolder, "TEST-Korrekturrechnung-zu-R26110873.pdf")
            IO.File.Move(pendingPdf, finalPdf)
            Return finalPdf
        Catch ex As Exception
            Throw New InvalidOperationException(
                $"Vollkorrektur-PDF-Test fehlgeschlagen ({ex.GetType().Name}). Pruefprotokolle: {testFolder}")
        End Try
    End Function
End Class
