''' <summary>
''' Produces a validated partial-correction test PDF with the same steps as the full-cancellation
''' test: check the root folder, write the test XML, render the report, embed the XML, validate and
''' rename. The report and XML writer receive deep copies of the original and the row data, not the
''' caller's objects. The report is created before the GUID test folder and is disposed by the outer
''' Using after every step, including failures. The XML is written from the copied original alone,
''' while the report also uses the copied buyer and address data.
''' </summary>
Public NotInheritable Class Report5PartialCorrectionPdfTest

    Public Function CreateValidatedTestPdf(original As InvoiceSnapshot,
                                           data As RenverelInvoiceData,
                                           correctionDate As Date,
                                           licensePath As String,
                                           testRoot As String,
                                           validator As IInvoiceDocumentValidator) _
        As String
        ' The null checks cover only objects used directly here; buyers and additional addresses
        ' may be Nothing and are copied only when present.
        If original Is Nothing OrElse data Is Nothing OrElse data.Rows Is Nothing OrElse
            validator Is Nothing Then Throw New ArgumentNullException("Teilkorrektur-Testdaten/Pruefung")

        ' Same suffix guard as the full test, here for the partial-correction test subfolder.
        Dim normalizedRoot = IO.Path.GetFullPath(testRoot).TrimEnd(IO.Path.DirectorySeparatorChar)
        Dim expectedFolder = IO.Path.Combine("Arbeit", "Teilkorrekturen", "R26090828")
        If Not normalizedRoot.EndsWith(IO.Path.DirectorySeparatorChar & expectedFolder,
                                       StringComparison.OrdinalIgnoreCase) Then _
            Throw New InvalidOperationException("Nur der Teilkorrektur-Testordner R26090828 ist erlaubt.")

        Dim isolatedOriginal = original.DeepCopy()
        ' The invoice number and each data collection are copied, so the report works on its own
        ' instances.
        Dim isolatedData As New RenverelInvoiceData With {
            .InvoiceNumber = data.InvoiceNumber,
            .Rows = data.Rows.Copy(),
            .Buyers = If(data.Buyers Is Nothing, Nothing, data.Buyers.Copy()),
            .AdditionalAddresses = If(data.AdditionalAddresses Is Nothing,
                                      Nothing, data.AdditionalAddresses.Copy())
        }
        ' Report creation comes before the test folder exists, so a failure here creates no folder
        ' and is not wrapped by the catch below.
        Using report = Report5.CreatePartialCorrectionTest(isolatedOriginal, isolatedData, correctionDate)
            Dim testFolder = IO.Path.Combine(normalizedRoot, "PDF-TEST-" & Guid.NewGuid().ToString("N"))
            IO.Directory.CreateDirectory(testFolder)
            Try
                Dim licenseKey = IO.File.ReadAllText(licensePath).Trim()
                Try
                    WellaRia.FacturX.FacturXInvoice.SetLicense(licenseKey)
                Finally
                    licenseKey = Nothing
                End Try
                Dim testXml = IO.Path.Combine(testFolder, "TEST-TEIL-R26090828.xml")
                Dim writer As New FacturXInvoiceWriter
                ' Unlike the full test, the writer's return value is not used; the report was
                ' already built from isolatedData.
                writer.WritePartialCorrectionTest(isolatedOriginal, correctionDate, testXml)
                Dim reportBytes As Byte(), zugferdBytes As Byte(), pendingPdf As String
                Using report.BeginPdfEuroFallback()
                    Dim processor As New Telerik.Reporting.Processing.ReportProcessor
                    Dim result = processor.RenderReport("PDF",
                        New Telerik.Reporting.InstanceReportSource With {.ReportDocument = report}, Nothing)
                    If result.HasErrors Then _
                        Throw New InvalidOperationException("Teilkorrektur-Bericht konnte nicht vollstaendig gerendert werden.")
                    reportBytes = result.DocumentBytes
                End Using
                ' Written before embedding, so the plain report PDF stays in the folder if
                ' embedding or validation fails.
                IO.File.WriteAllBytes(IO.Path.Combine(testFolder, "report-sicht.pdf"), reportBytes)
                zugferdBytes = New TelerikInvoicePdfWriter().Embed(reportBytes, IO.File.ReadAllBytes(testXml))
                pendingPdf = IO.Path.Combine(testFolder, "pending-zugferd.pdf")
                IO.File.WriteAllBytes(pendingPdf, zugferdBytes)
                ' Validation runs on the pending file name; only a PDF that passes is moved to its
                ' final name.
                validator.Validate(testXml, pendingPdf, testFolder)
                Dim finalPdf = IO.Path.Combine(testFolder, "TEST-Teilkorrektur-zu-R26090828.pdf")
                IO.File.Move(pendingPdf, finalPdf)
                Return finalPdf
            Catch ex As Exception
                Throw New InvalidOperationException(
                    $"Teilkorrektur-PDF-Test angehalten ({ex.GetType().Name}). Pruefprotokolle: {testFolder}")
            End Try
        End Using
    End Function
End Class
