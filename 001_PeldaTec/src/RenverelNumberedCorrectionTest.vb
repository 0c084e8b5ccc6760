' Builds and checks the snapshot of a full correction test invoice, then produces its validated
' PDF with embedded XML. CreateSnapshot cross-checks the original and correction rows position by
' position and derives the correction snapshot as a full cancellation of the original. The
' constructor accepts only an approved correction snapshot together with a work folder whose path
' matches that snapshot. CreateValidatedPdf writes the XML variant chosen by the snapshot's kind,
' embeds it into the report PDF and runs the validator. It renames the pending file only after
' validation succeeds.
Imports System.Globalization
Imports System.IO

''' <summary>Erzeugt die strukturierte Testkorrektur zu einer Originalrechnung.</summary>
Public NotInheritable Class RenverelNumberedCorrectionTest
    Implements IReport5InvoiceProcessor

    ''' <summary>
    ''' A null cell becomes an empty string, so a null and an empty cell compare as equal. The
    ''' invariant culture keeps the text comparisons independent of the thread culture.
    ''' </summary>
    Private Shared Function Cell(row As DataRow, name As String) As String
        Return If(row.IsNull(name), "", Convert.ToString(row(name), CultureInfo.InvariantCulture))
    End Function

    ''' <summary>
    ''' There is no null handling here, so a DBNull cell throws from Convert.ToDecimal and aborts
    ''' CreateSnapshot.
    ''' </summary>
    Private Shared Function Amount(row As DataRow, name As String) As Decimal
        Return Convert.ToDecimal(row(name), CultureInfo.InvariantCulture)
    End Function

    Public Shared Function CreateSnapshot(correction As RenverelInvoiceData, original As RenverelInvoiceData,
                                          originalSnapshot As InvoiceSnapshot) As InvoiceSnapshot
        If correction Is Nothing OrElse original Is Nothing OrElse
            originalSnapshot Is Nothing Then
            Throw New InvalidOperationException("Original-/Korrekturdaten fehlen.")
        End If
        Dim test = RenverelCorrectionTestCase.ForCorrection(correction.InvoiceNumber)
        ' The correction must have exactly one row more than the original (8 against 7): a leading
        ' reference-text row, followed by one mirrored row for each original row.
        If test Is Nothing OrElse original.InvoiceNumber <> test.OriginalNumber OrElse
            Not test.MatchesOriginal(originalSnapshot) OrElse
            correction.Rows.Rows.Count <> 8 OrElse original.Rows.Rows.Count <> 7 Then
            Throw New InvalidOperationException("Freigegebene Original-/Korrekturdaten fehlen.")
        End If
        ' Sorting both sets by PosNR lets original row i pair with correction row i + 1. The empty
        ' filter selects every row.
        Dim correctionRows = correction.Rows.Select("", "PosNR ASC")
        Dim originalRows = original.Rows.Select("", "PosNR ASC")
        RenverelReport5DataSource.Create(originalSnapshot, original)
        ' Bereits historisch ausgegebene Erlaeuterungen duerfen vorhanden
        ' bleiben. Sie werden beim Korrekturtest nicht erneuert.
        For Each row As DataRow In originalRows
            ' Each non-empty body of an explanatory original row must already appear in the
            ' snapshot notes. Empty bodies are skipped.
            If RenverelInvoiceRules.Classify(row) = "explanatory_text" Then
                Dim body = RenverelInvoiceRules.Body(row)
                If body <> "" AndAlso Not originalSnapshot.Notes.Contains(body) Then
                    Throw New InvalidOperationException("Originalerlaeuterung fehlt im Snapshot.")
                End If
            End If
        Next
        ' The correction's issue day comes from its first row, the one with the lowest PosNR, with
        ' the time dropped. The loop below then requires every row to carry the same day.
        Dim issueDate = Convert.ToDateTime(
            correctionRows(0)("Datum"),
            CultureInfo.InvariantCulture).Date
        ' The first correction row must be a pure text row: exactly the reference text, an empty
        ' second text, quantity 1, zero net and gross, and a PosNR below the original's first
        ' PosNR, so it sorts ahead of every mirrored position.
        If Cell(correctionRows(0), "Artikeltext") <> test.ReferenceText OrElse
            Cell(correctionRows(0), "Artikeltext2") <> "" OrElse
            RenverelInvoiceRules.Classify(correctionRows(0)) <> "explanatory_text" OrElse
            Amount(correctionRows(0), "Anzahl") <> 1D OrElse
            Amount(correctionRows(0), "Nettobetrag") <> 0D OrElse
            Amount(correctionRows(0), "Bruttobetrag") <> 0D OrElse
            Amount(correctionRows(0), "PosNR") >= Amount(originalRows(0), "PosNR") Then
            Throw New InvalidOperationException("Eigene erste Textposition mit eindeutigem Originalbezug erforderlich.")
        End If
        For Each row As DataRow In correctionRows
            ' Every correction row, the text row included, must carry the correction number, the
            ' contact value 876 and the same issue day.
            If Amount(row, "RENR") <> test.CorrectionNumber OrElse
                Amount(row, "KontaktID") <> 876D OrElse
                Convert.ToDateTime(row("Datum"),
                    CultureInfo.InvariantCulture).Date <> issueDate Then
                Throw New InvalidOperationException("Abweichender Korrekturbeleg.")
            End If
        Next
        ' With 7 original rows, indexes 0 to 6 pair with correction rows 1 to 7, and the +1 skips
        ' the text row.
        For index = 0 To originalRows.Length - 1
            Dim originalRow = originalRows(index)
            Dim correctionRow = correctionRows(index + 1)
            If Amount(originalRow, "RENR") <> test.OriginalNumber OrElse
                Amount(originalRow, "KontaktID") <> 876D OrElse
                Convert.ToDateTime(originalRow("Datum"),
                    CultureInfo.InvariantCulture).Date <> originalSnapshot.IssueDate.Date Then
                Throw New InvalidOperationException("Abweichende Originaldaten.")
            End If
            ' The identifying fields, quantity and tax rate must match the original's invariant
            ' text exactly, so each position is repeated unchanged.
            For Each column In New String() {"PosNR", "Artikel-Nr", "Artikeltext", "Artikeltext2", "Einheit", "Anzahl", "MWST"}
                If Cell(originalRow, column) <> Cell(correctionRow, column) Then
                    Throw New InvalidOperationException("Korrekturposition weicht vom Original ab: " & column)
                End If
            Next
            ' Only priced lines are negated, and every other row must repeat its amounts
            ' unchanged. For example, an original priced line with Einzelpreis 10.00 requires
            ' -10.00 in the correction, while a text row with 0 stays 0.
            Dim sign = If(RenverelInvoiceRules.Classify(originalRow) = "priced_line", -1D, 1D)
            For Each column In New String() {"Einzelpreis", "Nettobetrag", "Bruttobetrag"}
                If Amount(correctionRow, column) <> sign * Amount(originalRow, column) Then
                    Throw New InvalidOperationException("Kein vollstaendiger Originalausgleich: " & column)
                End If
            Next
        Next

        ' The returned snapshot is derived from the original snapshot through the cancellation,
        ' not from the correction rows. The rows above serve only as a cross-check.
        Dim snapshot = InvoiceCancellationPreparation.CreateFullCancellation(
            originalSnapshot, "TEST-STORNO-" & test.OriginalId, issueDate)
        snapshot.Number = test.CorrectionId
        ' The reference text goes to index 0, ahead of any notes the snapshot already holds.
        snapshot.Notes.Insert(0, test.ReferenceText)
        snapshot.PaymentTerms = "Vollstaendige Korrektur zu " & test.OriginalId &
            ". Keine erneute Zahlungsaufforderung."
        ' The terms text together with zero payment days states that no new payment is requested.
        snapshot.PaymentDays = 0
        ' The totals are checked again after the derivation, so any difference introduced by the
        ' cancellation stops creation before the report data is built.
        If snapshot.Net <> -549.58D OrElse snapshot.Tax <> -104.42D OrElse
            snapshot.Gross <> -654D Then
            Throw New InvalidOperationException("Abweichende Korrektursummen.")
        End If
        RenverelReport5DataSource.Create(snapshot, correction)
        Return snapshot
    End Function

    Private Shared Function MatchesOutputSnapshot(snapshot As InvoiceSnapshot) As Boolean
        ' Four kinds are accepted: the numbered full correction, the numbered partial correction,
        ' and snapshots flagged as a general partial or full correction test.
        Return RenverelCorrectionTestCase.MatchesCorrection(snapshot) OrElse
            RenverelNumberedPartialCorrectionTest.MatchesSnapshot(snapshot) OrElse
            (snapshot IsNot Nothing AndAlso
             (snapshot.IsGeneralPartialCorrectionTest OrElse
              snapshot.IsGeneralFullCorrectionTest))
    End Function

    ''' <summary>
    ''' Set only after validation and the rename succeed, so a failed call leaves the previous value
    ''' in place.
    ''' </summary>
    Public Property LastOutputPath As String

    ''' <summary>
    ''' A fixed text equal to the ReferenceText of the case for original R26110873.
    ''' </summary>
    Public Shared ReadOnly Property ReferenceText As String
        Get
            Return "Vollständige Korrektur zu Rechnung R26110873 vom 01.11.2026."
        End Get
    End Property

    Private ReadOnly invoice As InvoiceSnapshot
    Private ReadOnly licenseFile As String
    Private ReadOnly workRoot As String
    Private ReadOnly validator As IInvoiceDocumentValidator

    Public Sub New(snapshot As InvoiceSnapshot, licensePath As String, testRoot As String, documentValidator As IInvoiceDocumentValidator)
        If Not MatchesOutputSnapshot(snapshot) OrElse documentValidator Is Nothing Then
            Throw New InvalidOperationException("Freigegebener Korrektur-Test erforderlich.")
        End If
        ' The path is made absolute and its trailing separator removed, so the EndsWith check
        ' behaves the same whether or not testRoot ends with a separator.
        Dim expectedRoot = Path.GetFullPath(testRoot).TrimEnd(Path.DirectorySeparatorChar)
        Dim testFolder = If(RenverelNumberedPartialCorrectionTest.MatchesSnapshot(snapshot) OrElse snapshot.IsGeneralPartialCorrectionTest, "Teilkorrekturen", "Korrekturen")
        ' The root must end, ignoring case, with Arbeit, the folder for the kind, and the snapshot
        ' number. For example, number R26110881 requires a path ending in
        ' Arbeit\Korrekturen\R26110881, with the separator that the platform uses.
        If Not expectedRoot.EndsWith(Path.DirectorySeparatorChar & Path.Combine("Arbeit", testFolder, snapshot.Number), StringComparison.OrdinalIgnoreCase) Then
            Throw New InvalidOperationException("Nur der passende Korrektur-Testordner ist erlaubt.")
        End If
        ' Output is built from the result of DeepCopy, not from the caller's object.
        invoice = snapshot.DeepCopy()
        ' A relative license path is resolved once, here, against the current directory.
        licenseFile = Path.GetFullPath(licensePath)
        workRoot = expectedRoot
        validator = documentValidator
    End Sub

    Public Function CreateValidatedPdf(invoiceNumber As String,
                                       reportPdf As Byte()) As Byte() Implements IReport5InvoiceProcessor.CreateValidatedPdf
        ' The stored snapshot is checked again, the requested number must equal its number, and
        ' the report PDF must contain bytes.
        If Not MatchesOutputSnapshot(invoice) OrElse
            invoiceNumber <> invoice.Number OrElse reportPdf Is Nothing OrElse reportPdf.Length = 0 Then
            Throw New InvalidOperationException("Falscher Korrektur-PDF-Kontext.")
        End If
        ' Each call gets its own GUID-named folder below workRoot, so repeated runs never share
        ' files. The folder stays in place and is named in any error message.
        Dim jobFolder = Path.Combine(workRoot, "PDF-TEST-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(jobFolder)
        Try
            ' The key is read and trimmed on every call. The local reference is cleared even if
            ' SetLicense throws.
            Dim key = File.ReadAllText(licenseFile).Trim()
            Try
                WellaRia.FacturX.FacturXInvoice.SetLicense(key)
            Finally
                key = Nothing
            End Try
            Dim xmlPath = Path.Combine(jobFolder, invoice.Number & ".xml")
            Dim xmlWriter = New FacturXInvoiceWriter()
            ' The XML variant is chosen in a fixed order: general full, then general partial, then
            ' numbered partial, with the numbered full correction otherwise.
            If invoice.IsGeneralFullCorrectionTest Then
                xmlWriter.WriteGeneralFullCorrectionTest(invoice, xmlPath)
            ElseIf invoice.IsGeneralPartialCorrectionTest Then
                xmlWriter.WriteGeneralPartialCorrectionTest(invoice, xmlPath)
            ElseIf RenverelNumberedPartialCorrectionTest.MatchesSnapshot(invoice) Then
                xmlWriter.WriteNumberedPartialCorrectionTest(invoice, xmlPath)
            Else
                xmlWriter.WriteNumberedCorrectionTest(invoice, xmlPath)
            End If
            ' The unchanged report PDF is kept next to the result for comparison.
            File.WriteAllBytes(Path.Combine(jobFolder, "report-sicht.pdf"), reportPdf)
            Dim pdf = (New TelerikInvoicePdfWriter()).Embed(reportPdf, File.ReadAllBytes(xmlPath))
            Dim pending = Path.Combine(jobFolder, "pending.pdf")
            File.WriteAllBytes(pending, pdf)
            ' If Validate throws, the rename never runs, so a Korrekturrechnung file appears only
            ' after a validation that did not throw.
            validator.Validate(xmlPath, pending, jobFolder)
            Dim result = Path.Combine(jobFolder, "Korrekturrechnung_" & invoice.Number & ".pdf")
            File.Move(pending, result)
            LastOutputPath = result
            ' Returns the same bytes that were written to pending.pdf and then renamed.
            Return pdf
        Catch ex As Exception
            ' Every failure is turned into one exception carrying the invoice number, the type
            ' name of the caught exception and the job folder, where the check logs remain.
            Throw New InvalidOperationException(
                "Korrektur-Test " & invoice.Number & " fehlgeschlagen (" & ex.GetType().Name & "). Pruefprotokolle: " & jobFolder)
        End Try
    End Function
End Class
