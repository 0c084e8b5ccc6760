' Produces test PDFs for advance and final invoices and prepares full-cancellation snapshots. Each
' PDF path follows the same order. It checks its input and confirms the test root ends in a fixed
' work-folder path, then creates a fresh PDF-TEST-<guid> subfolder and writes the invoice XML
' after setting the Factur-X license. It renders the Telerik report inside a euro fallback scope,
' saves the plain render as report-sicht.pdf, embeds the XML into pending-zugferd.pdf and
' validates it. Only after all of that does it rename the pending file to its final name. Any
' failure inside that sequence is rewrapped as InvalidOperationException carrying the exception
' type name and the test folder, which keeps its intermediate files.
Imports WellaRia.FacturX
Imports System.IO
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing

''' <summary>
''' Builds a validated test PDF from an advance invoice preparation that must already be approved.
''' </summary>
Public NotInheritable Class Report5AdvancePdfTest
    Public Function CreateValidatedTestPdf(preparation As AdvanceInvoicePreparation, licensePath As String, testRoot As String, validator As IInvoiceDocumentValidator) As String
        ' The approval check runs before any folder, license or file work, so an unapproved
        ' preparation leaves nothing on disk.
        AdvanceInvoiceXmlTest.RequireApproved(preparation)
        If validator Is Nothing Then Throw New ArgumentNullException("validator")
        ' Normalising and trimming the trailing separator lets EndsWith match. For example,
        ' "...\Arbeit\Anzahlungen\AZ1\" becomes "...\AZ1" and matches the suffix
        ' "\Arbeit\Anzahlungen\AZ1". The leading separator in the suffix stops a folder such as
        ' "XArbeit" from passing.
        Dim root = Path.GetFullPath(testRoot).TrimEnd(Path.DirectorySeparatorChar)
        If Not root.EndsWith(Path.DirectorySeparatorChar & Path.Combine("Arbeit", "Anzahlungen", preparation.Number), StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("Nur der eigene Anzahlungs-Testordner ist erlaubt.")
        ' The report is created before the test folder exists. If creation fails, no folder is
        ' made and the exception is not wrapped.
        Using report = Report5.CreateAdvanceTest(preparation)
            ' Guid format "N" gives 32 hex digits without dashes. Each run therefore gets its own
            ' folder, and earlier runs are never overwritten.
            Dim testFolder = Path.Combine(root, "PDF-TEST-" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(testFolder)
            Try
                ' The license text is trimmed so a trailing newline in the file does not become
                ' part of the key. It is set before the XML is written and embedded.
                FacturXInvoice.SetLicense(File.ReadAllText(licensePath).Trim())
                Dim won = Path.Combine(testFolder, preparation.Number & ".xml")
                AdvanceInvoiceXmlTest.Write(preparation, won)
                Dim report5Kopie As Byte()
                ' The euro fallback scope covers only rendering. It is disposed before the bytes
                ' are saved and embedded.
                Using _eurozeichen As IDisposable = report.BeginPdfEuroFallback()
                    Dim report5Prozessor = New ReportProcessor()
                    Dim result = report5Prozessor.RenderReport("PDF", New InstanceReportSource() With {.ReportDocument = report}, Nothing)
                    ' A render with errors stops here, so no incomplete PDF is written under any
                    ' name.
                    If result.HasErrors Then Throw New InvalidOperationException("Anzahlungs-Testbericht konnte nicht vollstaendig gerendert werden.")
                    report5Kopie = result.DocumentBytes
                End Using
                ' The unembedded render is kept next to the final file so the visible report can
                ' be compared with the ZUGFeRD result.
                File.WriteAllBytes(Path.Combine(testFolder, "report-sicht.pdf"), report5Kopie)
                Dim pending = Path.Combine(testFolder, "pending-zugferd.pdf")
                ' The XML is read back from disk, so the embedded data is exactly what was
                ' written. The result goes under a pending name so a failed validation never
                ' leaves a file with the final name.
                File.WriteAllBytes(pending, New TelerikInvoicePdfWriter().Embed(report5Kopie, File.ReadAllBytes(won)))
                validator.Validate(won, pending, testFolder)
                Dim result5pdf = Path.Combine(testFolder, "TEST-Anzahlungsrechnung-" & preparation.Number & ".pdf")
                ' The rename happens only after Validate returns without throwing. The returned
                ' path therefore always points at a validated file.
                File.Move(pending, result5pdf)
                Return result5pdf
            Catch problem As Exception
                ' Only the exception type name and the folder path survive the wrap. The folder
                ' with its XML, report-sicht.pdf and pending file is left for inspection.
                Throw New InvalidOperationException("Anzahlungs-PDF-Test angehalten (" & problem.GetType().Name & "). Pruefprotokolle: " & testFolder)
            End Try
        End Using
    End Function

End Class

''' <summary>
''' Builds a test PDF for a stored advance on offer A26000969 that has no invoice number yet.
''' </summary>
Public NotInheritable Class OfferAdvancePdfTest
    Public Function CreateValidatedTestPdf(source As RenverelInvoiceData, defaults As RenverelInvoiceMappingOptions, storedKind As String, licensePath As String, testRoot As String, validator As IInvoiceDocumentValidator) As String
        ' InvoiceNumber must be exactly 0, meaning no number has been assigned. Null Buyers or
        ' AdditionalAddresses are not checked here and fail at the Copy calls below.
        If storedKind <> "ANZAHLUNG" OrElse source Is Nothing OrElse source.InvoiceNumber <> 0L OrElse source.Rows Is Nothing OrElse validator Is Nothing Then
            Throw New InvalidOperationException("Gespeicherte Anzahlung ohne Rechnungsnummer erforderlich.")
        End If
        ' All following mapping and report work uses copies of the tables, so changes to the
        ' snapshot or data never reach the caller's objects.
        Dim data As New RenverelInvoiceData() With {.InvoiceNumber = 0L, .Rows = source.Rows.Copy(), .Buyers = source.Buyers.Copy(), .AdditionalAddresses = source.AdditionalAddresses.Copy()}
        ' Exactly three rows are accepted, each with ANR 26000969, RENR 0 and KontaktID 1100. A
        ' DBNull value makes Convert throw InvalidCastException, which is raised unwrapped because
        ' it happens outside the Try.
        If data.Rows.Rows.Count <> 3 OrElse data.Rows.AsEnumerable().Any(Function(row) Convert.ToDecimal(row("ANR")) <> 26000969D OrElse Convert.ToDecimal(row("RENR")) <> 0D OrElse Convert.ToInt32(row("KontaktID")) <> 1100) Then Throw New InvalidOperationException("Nur erfasste Testdaten A26000969 ohne Nummernvergabe.")
        Dim invoiceMapper As New RenverelInvoiceMapper()
        Dim snapshot = invoiceMapper.CreateUnnumberedAdvanceTest(data, defaults)
        ' The fixed TEST number also names the XML file.
        snapshot.Number = "TEST-AZ-A26000969"
        snapshot.BuyerReference = Nothing
        ' Inserting at index 0 puts the test notice before any notes the mapper produced. The
        ' following Add calls append to the end.
        snapshot.Notes.Insert(0, "Anzahlungs-Test zu Angebot A26000969. Keine Rechnungsnummer vergeben.")
        snapshot.Notes.Add("Noch nicht erbrachte Leistung; voraussichtliche Serverinstallation im Dezember 2026.")
        snapshot.Notes.Add("TEST - nicht buchen, bezahlen oder versenden. Noch kein Zahlungseingang.")
        snapshot.PaymentTerms = "TEST - keine Zahlungsaufforderung. Anzahlung noch nicht bezahlt."
        ' Passes False here, while both numbered snapshot builders pass True.
        FacturXInvoiceWriter.RequireOfferAdvanceSnapshot(snapshot, False)
        Dim root = Path.GetFullPath(testRoot).TrimEnd(Path.DirectorySeparatorChar)
        ' Unlike the other paths, the folder suffix is the fixed offer folder, not the snapshot
        ' number.
        If Not root.EndsWith(Path.DirectorySeparatorChar & Path.Combine("Arbeit", "Anzahlungen", "A26000969"), StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("Nur eigener Testordner zu A26000969 erlaubt.")
        ' The report takes both the adjusted snapshot and the copied rows, so the overridden notes
        ' and payment terms appear in the PDF.
        Using report = Report5.CreateOfferAdvanceTest(snapshot, data)
            Dim testFolder = Path.Combine(root, "PDF-TEST-" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(testFolder)
            Try
                FacturXInvoice.SetLicense(File.ReadAllText(licensePath).Trim())
                Dim xml = Path.Combine(testFolder, snapshot.Number & ".xml")
                Dim invoiceWriter As New FacturXInvoiceWriter()
                invoiceWriter.WriteOfferAdvanceTest(snapshot, xml)
                Dim offerAdvanceReportCopy As Byte()
                Using _eurozeichen As IDisposable = report.BeginPdfEuroFallback()
                    Dim report5PRozessor = New ReportProcessor()
                    Dim result = report5PRozessor.RenderReport("PDF", New InstanceReportSource() With {.ReportDocument = report}, Nothing)
                    If result.HasErrors Then Throw New InvalidOperationException("Anzahlungsbericht unvollstaendig.")
                    offerAdvanceReportCopy = result.DocumentBytes
                End Using
                File.WriteAllBytes(Path.Combine(testFolder, "report-sicht.pdf"), offerAdvanceReportCopy)
                Dim pending = Path.Combine(testFolder, "pending-zugferd.pdf")
                File.WriteAllBytes(pending, New TelerikInvoicePdfWriter().Embed(offerAdvanceReportCopy, File.ReadAllBytes(xml)))
                validator.Validate(xml, pending, testFolder)
                Dim pdf = Path.Combine(testFolder, "TEST-Anzahlung-A26000969.pdf")
                File.Move(pending, pdf)
                Return pdf
            Catch problem As Exception
                Throw New InvalidOperationException("Anzahlungs-Test zu A26000969 angehalten (" & problem.GetType().Name & "). Protokolle: " & testFolder)
            End Try
        End Using
    End Function
End Class

''' <summary>
''' Builds numbered advance invoice PDFs: snapshot builders validate the data, and one private
''' renderer handles the shared file steps.
''' </summary>
Public NotInheritable Class NumberedAdvancePdfTest
    Friend Shared Function CreateGeneralSnapshot(source As RenverelInvoiceData, defaults As RenverelInvoiceMappingOptions, context As StoredDocumentContext) As InvoiceSnapshot
        ' The context must describe a numbered advance with a positive contact and offer number.
        ' The source needs a positive invoice number and at least one row.
        If context Is Nothing OrElse context.Kind <> StoredDocumentKind.Advance OrElse Not context.IsNumbered OrElse context.ContactId <= 0 OrElse context.OfferNumber <= 0D OrElse source Is Nothing OrElse source.InvoiceNumber <= 0L OrElse source.Rows Is Nothing OrElse source.Rows.Rows.Count = 0 Then Throw New InvalidOperationException("Gespeicherte nummerierte Belegart Anzahlung erforderlich.")
        ' A row is rejected if ANR, RENR or KontaktID is null, or if ANR, RENR or KontaktID
        ' differs from the context or the source invoice number. Any rejected row stops the build.
        If source.Rows.AsEnumerable().Any(Function(row) Not (Not row.IsNull("ANR") AndAlso Not row.IsNull("RENR") AndAlso Not row.IsNull("KontaktID") AndAlso Convert.ToDecimal(row("ANR")) = context.OfferNumber AndAlso Convert.ToInt64(row("RENR")) = source.InvoiceNumber) OrElse Convert.ToInt32(row("KontaktID")) <> context.ContactId) Then Throw New InvalidOperationException("Anzahlungsdaten und gespeicherte Belegart gehören nicht zusammen.")
        Dim snapshot = New RenverelInvoiceMapper().CreateNumberedAdvanceTest(source, defaults)
        ' Invariant culture keeps the number format independent of the machine. For example,
        ' OfferNumber 26000969 yields "Anzahlungsrechnung zu Angebot A26000969."
        snapshot.Notes.Insert(0, "Anzahlungsrechnung zu Angebot A" & context.OfferNumber.ToString(System.Globalization.CultureInfo.InvariantCulture) & ".")
        ' Approval runs after the note is added and before the writer check, so the check sees the
        ' approved, final snapshot.
        snapshot.ApproveNumberedAdvanceTest()
        FacturXInvoiceWriter.RequireOfferAdvanceSnapshot(snapshot, True)
        Return snapshot
    End Function

    ''' <summary>
    ''' Unlike CreateConfiguredPdf, this checks all four tables for null before copying. It always
    ''' renders with ZUGFeRD, so the validator is required.
    ''' </summary>
    Public Function CreateValidatedGeneralTestPdf(source As RenverelInvoiceData, defaults As RenverelInvoiceMappingOptions, context As StoredDocumentContext, licensePath As String, testRoot As String, validator As IInvoiceDocumentValidator) As String
        If source Is Nothing OrElse source.Rows Is Nothing OrElse source.Buyers Is Nothing OrElse source.AdditionalAddresses Is Nothing Then Throw New InvalidOperationException("Vollständige Anzahlungsdaten erforderlich.")
        Dim data As New RenverelInvoiceData() With {.InvoiceNumber = source.InvoiceNumber, .Rows = source.Rows.Copy(), .Buyers = source.Buyers.Copy(), .AdditionalAddresses = source.AdditionalAddresses.Copy()}
        Dim snapshot = CreateGeneralSnapshot(data, defaults, context)
        Return RenderValidatedTestPdf(data, snapshot, licensePath, testRoot, validator)
    End Function

    ''' <summary>
    ''' This path does no null checks of its own before Copy. With zugferdEnabled False, the
    ''' renderer accepts a null validator.
    ''' </summary>
    Friend Function CreateConfiguredPdf(source As RenverelInvoiceData, defaults As RenverelInvoiceMappingOptions, context As StoredDocumentContext, licensePath As String, testRoot As String, validator As IInvoiceDocumentValidator, zugferdEnabled As Boolean) As String
        Dim data = New RenverelInvoiceData() With {.InvoiceNumber = source.InvoiceNumber, .Rows = source.Rows.Copy(), .Buyers = source.Buyers.Copy(), .AdditionalAddresses = source.AdditionalAddresses.Copy()}
        Return RenderValidatedTestPdf(data, CreateGeneralSnapshot(data, defaults, context), licensePath, testRoot, validator, zugferdEnabled)
    End Function

    ''' <summary>
    ''' A snapshot builder limited to the pilot offer: three rows, a positive invoice number, and
    ''' stored kind ANZAHLUNG.
    ''' </summary>
    Friend Shared Function CreateSnapshot(source As RenverelInvoiceData, defaults As RenverelInvoiceMappingOptions, storedKind As String) As InvoiceSnapshot
        If storedKind <> "ANZAHLUNG" OrElse source Is Nothing OrElse source.InvoiceNumber <= 0L OrElse source.Rows Is Nothing OrElse source.Rows.Rows.Count <> 3 Then Throw New InvalidOperationException("Nummerierte gespeicherte Anzahlung erforderlich.")
        ' Every row must carry offer 26000969, the source's own invoice number as RENR, and
        ' contact 1100.
        If source.Rows.AsEnumerable().Any(Function(row) Convert.ToDecimal(row("ANR")) <> 26000969D OrElse Convert.ToInt64(row("RENR")) <> source.InvoiceNumber OrElse Convert.ToInt32(row("KontaktID")) <> 1100) Then Throw New InvalidOperationException("Nummerierter Pilot nur zu A26000969.")
        Dim snapshot = New RenverelInvoiceMapper().CreateNumberedAdvanceTest(source, defaults)
        snapshot.Notes.Insert(0, "Anzahlungsrechnung zu Angebot A26000969.")
        snapshot.Notes.Add("Noch nicht erbrachte Leistung; voraussichtliche Serverinstallation im Dezember 2026.")
        snapshot.ApproveNumberedAdvanceTest()
        FacturXInvoiceWriter.RequireOfferAdvanceSnapshot(snapshot, True)
        Return snapshot
    End Function

    Public Function CreateValidatedTestPdf(source As RenverelInvoiceData, defaults As RenverelInvoiceMappingOptions, storedKind As String, licensePath As String, testRoot As String, validator As IInvoiceDocumentValidator) As String
        ' The null check covers only source and validator. A null Rows or other table fails at the
        ' Copy calls below.
        If source Is Nothing OrElse validator Is Nothing Then Throw New ArgumentNullException("Anzahlungsdaten/Pruefung")
        Dim data = New RenverelInvoiceData() With {.InvoiceNumber = source.InvoiceNumber, .Rows = source.Rows.Copy(), .Buyers = source.Buyers.Copy(), .AdditionalAddresses = source.AdditionalAddresses.Copy()}
        Dim snapshot = CreateSnapshot(data, defaults, storedKind)
        Return RenderValidatedTestPdf(data, snapshot, licensePath, testRoot, validator)
    End Function

    ''' <summary>
    ''' Shared by all public and friend entry points. zugferdEnabled defaults to True, so callers
    ''' that omit it always embed and validate.
    ''' </summary>
    Private Function RenderValidatedTestPdf(data As RenverelInvoiceData, snapshot As InvoiceSnapshot, licensePath As String, testRoot As String, validator As IInvoiceDocumentValidator, Optional zugferdEnabled As Boolean = True) As String
        If zugferdEnabled AndAlso validator Is Nothing Then Throw New ArgumentNullException("validator")
        Dim root = Path.GetFullPath(testRoot).TrimEnd(Path.DirectorySeparatorChar)
        ' The folder suffix comes from snapshot.Number, so the number produced by the mapper
        ' decides which test root is allowed.
        If Not root.EndsWith(Path.DirectorySeparatorChar & Path.Combine("Arbeit", "Anzahlungen", snapshot.Number), StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("Eigener nummerierter Anzahlungs-Testordner erforderlich.")
        Using report = Report5.CreateNumberedAdvanceTest(snapshot, data)
            ' The invoice letterhead is applied before rendering, so it appears in both
            ' report-sicht.pdf and the final file.
            report.ApplyInvoicePaper(DocumentOutputChoice.UseInvoiceLetterhead)
            Dim testFolder = Path.Combine(root, "PDF-TEST-" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(testFolder)
            Try
                ' The XML path is always computed, but the file, license and writer are only used
                ' when ZUGFeRD is enabled.
                Dim xml = Path.Combine(testFolder, snapshot.Number & ".xml")
                If zugferdEnabled Then
                    FacturXInvoice.SetLicense(File.ReadAllText(licensePath).Trim())
                    Dim invoiceWriter As New FacturXInvoiceWriter()
                    invoiceWriter.WriteNumberedAdvanceTest(snapshot, xml)
                End If
                Dim numberedAdvanceReportCopy As Byte()
                Using _eurozeichen As IDisposable = report.BeginPdfEuroFallback()
                    Dim report5Prozessor = New ReportProcessor()
                    Dim result = report5Prozessor.RenderReport("PDF", New InstanceReportSource() With {.ReportDocument = report}, Nothing)
                    If result.HasErrors Then Throw New InvalidOperationException("Nummerierter Anzahlungsbericht unvollstaendig.")
                    numberedAdvanceReportCopy = result.DocumentBytes
                End Using
                File.WriteAllBytes(Path.Combine(testFolder, "report-sicht.pdf"), numberedAdvanceReportCopy)
                Dim pending = Path.Combine(testFolder, "pending-zugferd.pdf")
                If zugferdEnabled Then
                    File.WriteAllBytes(pending, New TelerikInvoicePdfWriter().Embed(numberedAdvanceReportCopy, File.ReadAllBytes(xml)))
                    validator.Validate(xml, pending, testFolder)
                Else
                    ' Without ZUGFeRD, the pending file is a byte copy of the plain render and no
                    ' validation runs. The rename below still applies.
                    File.WriteAllBytes(pending, numberedAdvanceReportCopy)
                End If
                ' The final name is "Anzahlungsrechnung_" plus the snapshot number, e.g.
                ' "Anzahlungsrechnung_R100.pdf" for number R100.
                Dim pdf = Path.Combine(testFolder, "Anzahlungsrechnung_" & snapshot.Number & ".pdf")
                File.Move(pending, pdf)
                Return pdf
            Catch problem As Exception
                Throw New InvalidOperationException("Nummerierte Anzahlungs-Testausgabe angehalten (" & problem.GetType().Name & "). Protokolle: " & testFolder)
            End Try
        End Using
    End Function

End Class

''' <summary>
''' Builds final-invoice PDFs for a selection of entries, with a caller-supplied check that the data
''' is still current.
''' </summary>
Friend NotInheritable Class FinalInvoicePdfTest
    Friend Function CreateValidatedTestPdf(data As FinalInvoiceSelectionData, selected As IList(Of Long), licensePath As String, testRoot As String, validator As IInvoiceDocumentValidator, verifyCurrent As Action) As String
        ' Always requests ZUGFeRD embedding and validation.
        Return CreateConfiguredPdf(data, selected, licensePath, testRoot, validator, verifyCurrent, True)
    End Function

    Friend Function CreateConfiguredPdf(data As FinalInvoiceSelectionData, selected As IList(Of Long), licensePath As String, testRoot As String, validator As IInvoiceDocumentValidator, verifyCurrent As Action, zugferdEnabled As Boolean) As String
        ' AndAlso binds tighter than OrElse, so a null validator is rejected only when
        ' zugferdEnabled is True. A null data or verifyCurrent is always rejected.
        If data Is Nothing OrElse zugferdEnabled AndAlso validator Is Nothing OrElse verifyCurrent Is Nothing Then Throw New ArgumentNullException("Schlussrechnungs-Test")
        ' Runs first so stale data is caught before preparation. It runs again before the final
        ' rename.
        verifyCurrent()
        Dim preparation = data.Prepare(selected)
        Dim root = Path.GetFullPath(testRoot).TrimEnd(Path.DirectorySeparatorChar)
        ' The allowed suffix is the shared final-invoice folder. The per-invoice subfolder is
        ' appended below, not checked.
        If Not root.EndsWith(Path.DirectorySeparatorChar & Path.Combine("Arbeit", "Schlussrechnungen"), StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("Nur Schlussrechnungs-Testordner erlaubt.")
        ' Unnummerierte Vorbereitung: Zielordner nach Angebotsnummer.
        Dim targetFolderName = If(preparation.IsNumbered, preparation.Number, "A" & preparation.OfferNumber.ToString(System.Globalization.CultureInfo.InvariantCulture))
        ' Example: an unnumbered preparation for offer 26000969 lands under
        ' "Schlussrechnungen\A26000969\PDF-TEST-<guid>".
        Dim testFolder = Path.Combine(root, targetFolderName, "PDF-TEST-" & Guid.NewGuid().ToString("N"))
        ' The folder is created before the report, unlike the advance paths. A failure in report
        ' creation therefore leaves an empty folder and is not wrapped.
        Directory.CreateDirectory(testFolder)
        Using report = Report5.CreateFinalInvoiceTest(data, selected)
            report.ApplyInvoicePaper(DocumentOutputChoice.UseInvoiceLetterhead)
            Try
                ' The XML file name uses preparation.Number whether or not the preparation is
                ' numbered.
                Dim xml = Path.Combine(testFolder, preparation.Number & ".xml")
                If zugferdEnabled Then FacturXInvoice.SetLicense(File.ReadAllText(licensePath).Trim())
                ' The XML is written from the same data and selection that feed the report, not
                ' from the preparation object.
                If zugferdEnabled Then FinalInvoiceXmlTest.WriteForOffer(data, selected, xml)
                Dim anfaenglichKopie As Byte()
                Using _eurozeichen As IDisposable = report.BeginPdfEuroFallback()
                    Dim report5Prozessor = New ReportProcessor()
                    Dim result = report5Prozessor.RenderReport("PDF", New InstanceReportSource() With {.ReportDocument = report}, Nothing)
                    If result.HasErrors Then Throw New InvalidOperationException("Schlussrechnungs-Bericht unvollständig.")
                    anfaenglichKopie = result.DocumentBytes
                End Using
                File.WriteAllBytes(Path.Combine(testFolder, "report-sicht.pdf"), anfaenglichKopie)
                Dim pending = Path.Combine(testFolder, "pending-zugferd.pdf")
                If zugferdEnabled Then
                    File.WriteAllBytes(pending, New TelerikInvoicePdfWriter().Embed(anfaenglichKopie, File.ReadAllBytes(xml)))
                    validator.Validate(xml, pending, testFolder)
                Else
                    File.WriteAllBytes(pending, anfaenglichKopie)
                End If
                ' If the data changed during rendering or validation, this call throws. The
                ' pending file then stays, and no final file is produced.
                verifyCurrent()
                ' Numbered invoices use their number; unnumbered ones use "TEST_A" plus the offer
                ' number. The issue date follows with pattern dd.MM.yyyy. Example:
                ' "Schlussrechnung_TEST_A26000969_vom_<dd.MM.yyyy>.pdf".
                Dim schlussrechnungKopie = Path.Combine(testFolder, If(preparation.IsNumbered, "Schlussrechnung_" & preparation.Number, "Schlussrechnung_TEST_A" & preparation.OfferNumber.ToString(System.Globalization.CultureInfo.InvariantCulture)) & "_vom_" & preparation.IssueDate.ToString("dd.MM.yyyy", System.Globalization.CultureInfo.InvariantCulture) & ".pdf")
                File.Move(pending, schlussrechnungKopie)
                Return schlussrechnungKopie
            Catch problem As Exception
                Throw New InvalidOperationException("Schlussrechnungs-Testausgabe angehalten (" & problem.GetType().Name & "). Prüfprotokolle: " & testFolder)
            End Try
        End Using
    End Function
End Class

''' <summary>
''' Holds only shared members; the private constructor prevents instances.
''' </summary>
Public NotInheritable Class InvoiceCancellationPreparation
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Mirrors a plain invoice into a cancellation snapshot that cancels it out exactly, under a
    ''' separate TEST number.
    ''' </summary>
    Public Shared Function CreateFullCancellation(original As InvoiceSnapshot, testNumber As String, cancellationDate As Date) As InvoiceSnapshot
        If original Is Nothing Then Throw New ArgumentNullException(NameOf(original))
        ' The original must not already be a correction and must not refer to another invoice.
        ' This prevents cancelling a cancellation.
        If original.IsCorrectionInvoice OrElse Not String.IsNullOrWhiteSpace(original.OriginalInvoiceNumber) OrElse original.OriginalInvoiceDate.HasValue Then Throw New InvalidOperationException("Eine normale Originalrechnung ist erforderlich.")
        ' IssueDate equal to Nothing means the default Date value, which is treated as missing.
        If String.IsNullOrWhiteSpace(original.Number) OrElse original.IssueDate = Nothing Then Throw New InvalidOperationException("Originalnummer oder Datum fehlt.")
        ' The TEST- prefix check is ordinal and case-sensitive. The comparison with the original
        ' number trims both sides and ignores case, so "test-1" is rejected by the prefix check.
        If String.IsNullOrWhiteSpace(testNumber) OrElse Not testNumber.StartsWith("TEST-", StringComparison.Ordinal) OrElse String.Equals(testNumber.Trim(), original.Number.Trim(), StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("Eigene TEST-Belegnummer erforderlich.")
        ' Only the date parts are compared, so a cancellation on the same day as the original is
        ' allowed.
        If cancellationDate.Date < original.IssueDate.Date Then Throw New InvalidOperationException("Stornodatum liegt vor dem Originaldatum.")
        ' Every line must be non-null, with positive quantity and price and exactly 19 percent
        ' tax. Lines at other rates, or any zero or negative line, stop the cancellation.
        If original.Lines.Count = 0 OrElse original.Lines.Any(Function(line) line Is Nothing OrElse line.Quantity <= 0D OrElse line.UnitPrice <= 0D OrElse line.TaxRate <> 19D) Then Throw New InvalidOperationException("Zunaechst nur positive normale Originalpositionen mit 19 Prozent.")
        If original.Net <= 0D OrElse original.Gross <= 0D Then Throw New InvalidOperationException("Positive Originalsumme erforderlich.")

        ' Works on a deep copy so negating prices does not alter the original snapshot used for
        ' the comparisons below.
        Dim snapshot = original.DeepCopy()
        snapshot.OriginalInvoiceNumber = original.Number
        snapshot.OriginalInvoiceDate = original.IssueDate.Date
        snapshot.Number = testNumber.Trim()
        snapshot.IssueDate = cancellationDate.Date
        ' Only the unit price changes sign; quantities stay positive. For example, 2 × 50.00
        ' becomes 2 × -50.00, giving -100.00 net.
        For Each line In snapshot.Lines
            line.UnitPrice = -line.UnitPrice
        Next
        ' After the original reference is set, the copy must report itself as a correction. Net,
        ' Tax and Gross must each be the exact decimal negation of the original; any difference,
        ' even one cent, rejects the result.
        If Not snapshot.IsCorrectionInvoice OrElse snapshot.Net <> -original.Net OrElse snapshot.Tax <> -original.Tax OrElse snapshot.Gross <> -original.Gross Then Throw New InvalidOperationException("Originalrechnung wird nicht exakt ausgeglichen.")
        Return snapshot
    End Function
End Class

''' <summary>
''' Pairs a source position with a net amount to credit, with no logic of its own.
''' </summary>
Public NotInheritable Class PartialCorrectionSelection
    Public Property SourcePosition As Integer
    Public Property CreditNetAmount As Decimal
End Class
