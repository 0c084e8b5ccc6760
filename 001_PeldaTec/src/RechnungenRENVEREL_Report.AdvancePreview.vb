' Guards the output of advance invoices, advance offers and final invoices shown in the report
' preview form. Each Initialize method records a snapshot when the preview opens: the report
' instance, numbers, letterhead and ZUGFeRD flags. The Require methods compare that snapshot with
' the current application state and with the viewer's report source, and throw
' InvalidOperationException on any mismatch. Print, save and customer-output paths run these
' checks before and after slow steps, and turn exceptions into a message instead of continuing.
' The advance PDF export is queued through BeginInvoke behind an Interlocked flag, and the stored
' PDF is re-hashed with SHA-256 before each use.
Imports System.IO
Imports System.Security.Cryptography
Imports Devart.Data.MySql
Imports Telerik.Reporting
Imports Telerik.ReportViewer.Common
Imports Telerik.ReportViewer.WinForms
Imports Telerik.WinControls

Partial Public Class RechnungenRENVEREL_Report
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Writes the final-invoice PDF. When the preview data already carries an invoice number, the
    ''' stored document from GetFinalPreviewDocument is reused and its path is reported. Otherwise a
    ''' new PDF is created under the data directory's Schlussrechnungen folder.
    ''' </summary>
    Private Sub SaveFinalPreviewPdf()
        Dim oldCursor = Cursor
        Dim oldWaitCursor = UseWaitCursor
        Try
            ' The context is checked before the wait cursor is set, so a stale preview fails
            ' straight into the Catch without a busy cursor.
            RequireFinalPreviewContext()
            UseWaitCursor = True
            Cursor = Cursors.WaitCursor
            Dim outputPath As String
            ' An invoice number of zero or less means no stored document exists yet, so the Else
            ' branch builds the PDF directly.
            If finalPreviewData.Full.InvoiceNumber > 0 Then
                GetFinalPreviewDocument()
                outputPath = finalPreviewPdfPath
            Else
                outputPath = DocumentOutputChoice.CreateFinalInvoicePdf(
                    finalPreviewData,
                    finalPreviewNumbers,
                    Report5OutputEnvironment.RuntimeDirectory,
                    IO.Path.Combine(Report5OutputEnvironment.DataDirectory, "Schlussrechnungen"))
            End If
            ' The cursors are restored before the success dialog so the user does not see a busy
            ' cursor while the message is open; Finally restores them again for the exception
            ' path.
            UseWaitCursor = oldWaitCursor
            Cursor = oldCursor
            CorrectionDialogMessages.Show(Me,
                DocumentOutputChoice.PdfFormatMessage(finalPreviewZugferd) & Environment.NewLine &
                "Keine weitere Rechnungsnummer, FiBu-Ablage oder Mail." & Environment.NewLine &
                outputPath,
                "Schlussrechnungs", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            ' Only the exception type name is shown, not its message text.
            CorrectionDialogMessages.Show(Me,
                "Schlussrechnungs-Ausgabe angehalten (" & ex.GetType().Name & "). " &
                "Bitte Zahlungsstatus, Gesamtangebot und Prüfprotokolle kontrollieren.",
                "Schlussrechnungs", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        Finally
            UseWaitCursor = oldWaitCursor
            Cursor = oldCursor
        End Try
    End Sub

    ''' <summary>
    ''' The flags are checked in the order final, advance, offer, and only the first one that is set
    ''' is validated; with none set the method returns without checks. Each branch also confirms
    ''' that the viewer still shows the exact report instance captured at preview time. The advance
    ''' and offer branches then build a fresh report and compare its InvoicePrintContent with the
    ''' previewed one, so data edited since the preview stops the output.
    ''' </summary>
    Private Sub RequireAdvanceFinalPrintContext()
        If finalInvoicePreview Then
            RequireFinalDisketteContext(finalPreviewReport)
            Dim source = TryCast(ReportViewer1.ReportSource, InstanceReportSource)
            If source Is Nothing OrElse ReferenceEquals(source.ReportDocument, finalPreviewReport) = False Then
                Throw New InvalidOperationException("Die Druckvorschau wurde gewechselt.")
            End If
            Return
        End If
        If advancePreview Then
            RequireAdvanceDisketteContext(advancePreviewReport)
            Dim source = TryCast(ReportViewer1.ReportSource, InstanceReportSource)
            If source Is Nothing OrElse ReferenceEquals(source.ReportDocument, advancePreviewReport) = False Then
                Throw New InvalidOperationException("Die Druckvorschau wurde gewechselt.")
            End If
            ' The comparison report exists only for this check, so the Using block disposes it
            ' straight away.
            Using check = DocumentOutputChoice.CreateAdvancePreview(Report5OutputEnvironment.RuntimeDirectory)
                If check.InvoicePrintContent() <> advancePreviewReport.InvoicePrintContent() Then
                    Throw New InvalidOperationException("Rechnungsdaten wurden seit der Vorschau geändert.")
                End If
            End Using
            Return
        End If
        If advanceOfferPreview Then
            ' The offer must still be the current advance offer preview, and the letterhead choice
            ' must equal the value stored at opening (the inverse of LPrint_Blanko). The offer
            ' number must be unchanged and report5 must still be the offer report; any difference
            ' throws.
            If Not (DocumentOutputChoice.IsCurrentAdvanceOfferPreview() AndAlso
                advanceOfferLetterhead = (Not MainForm1.LPrint_Blanko) AndAlso
                DocumentOutputChoice.ReadCurrentDocumentContext(False).OfferNumber = advanceOfferSourceNumber) OrElse
               ReferenceEquals(report5, advanceOfferReport) = False Then
                Throw New InvalidOperationException("Das Anzahlungsangebot wurde gewechselt.")
            End If
            Dim source = TryCast(ReportViewer1.ReportSource, InstanceReportSource)
            If source Is Nothing OrElse ReferenceEquals(source.ReportDocument, advanceOfferReport) = False Then
                Throw New InvalidOperationException("Die Angebotsvorschau wurde gewechselt.")
            End If
            Using check = DocumentOutputChoice.CreateAdvanceOfferPreview(Report5OutputEnvironment.RuntimeDirectory)
                If check.InvoicePrintContent() <> advanceOfferReport.InvoicePrintContent() Then
                    Throw New InvalidOperationException("Angebotsdaten wurden seit der Vorschau geändert.")
                End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Cancels printing through e.Cancel when the context check fails. Ordinary previews return at
    ''' once and print without extra checks.
    ''' </summary>
    Private Sub AdvanceFinalPrintBegin(sender As Object, e As PrintBeginEventArgs) Handles ReportViewer1.PrintBegin
        If advancePreview = False AndAlso advanceOfferPreview = False AndAlso finalInvoicePreview = False Then Return
        Try
            RequireAdvanceFinalPrintContext()
        Catch ex As Exception
            e.Cancel = True
            CorrectionDialogMessages.Show(Me,
                "Druck angehalten. Bitte den Beleg erneut öffnen; Rechnungsdaten, Papierart oder Anzahlungszuordnung wurden geändert.",
                "Report5-Druck", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Gates customer-specific output and returns False after showing a message instead of
    ''' throwing. The standing-invoice preview is handled first and always returns from its own
    ''' block. In both blocks a non-numeric KontaktNr makes Convert.ToInt64 throw, which also yields
    ''' False.
    ''' </summary>
    Private Function AllowSpecialCustomerOutput() As Boolean
        If standingPreview Then
            Try
                RequireStandingPreviewContext()
                If Convert.ToInt64(MainForm1.KontaktNr, Globalization.CultureInfo.InvariantCulture) <> standingPreviewContactId Then
                    Throw New InvalidOperationException("Kontakt gewechselt.")
                End If
                Return True
            Catch ex As Exception
                CorrectionDialogMessages.Show(Me,
                    "Bitte die Dauerrechnung beim zugehörigen Kunden erneut öffnen. Daten oder Kontakt wurden geändert.",
                    "Dauerrechnung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return False
            End Try
        End If
        ' With none of the special modes active, output is allowed without any context check.
        If advancePreview = False AndAlso finalInvoicePreview = False AndAlso
            advanceOfferPreview = False AndAlso numberedCorrectionTest = False Then Return True

        Try
            Dim contactId As Long
            ' The condition is true for the advance, final or offer preview; the Else branch is
            ' reached only when numberedCorrectionTest is the active mode.
            ' ReadCurrentDocumentContext receives True for advance or final previews and False for
            ' the offer preview.
            If Not (advancePreview = False AndAlso finalInvoicePreview = False) OrElse advanceOfferPreview Then
                RequireAdvanceFinalPrintContext()
                Dim documentContext = DocumentOutputChoice.ReadCurrentDocumentContext(advanceOfferPreview = False)
                contactId = documentContext.ContactId
            Else
                RequireNumberedCorrectionContext(Nothing)
                contactId = normalInvoiceContactId
            End If

            If Convert.ToInt64(MainForm1.KontaktNr, Globalization.CultureInfo.InvariantCulture) <> contactId Then
                Throw New InvalidOperationException("Der Kontakt wurde gewechselt.")
            End If
            Return True
        Catch ex As Exception
            CorrectionDialogMessages.Show(Me,
                "Bitte den Beleg beim zugehörigen Kunden erneut öffnen. Daten oder Kontakt wurden geändert.",
                "Rechnungsausgabe", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Buttons and viewer actions are disabled before the report is built, so a failed build leaves
    ''' nothing usable. Printing is switched back on only after the report source is set.
    ''' </summary>
    Private Sub InitializeAdvanceOfferPreview()
        advanceOfferPreview = True
        normalInvoiceTest = False
        normalInvoiceZugferdEnabled = False
        normalInvoicePdfOnly = True
        Button1.Enabled = False
        RadButton1.Enabled = False
        RadButton2.Enabled = False
        RadButton3.Visible = False
        ReportViewer1.ShowExportButton = False
        ReportViewer1.ShowPrintButton = False
        Try
            report5 = DocumentOutputChoice.CreateAdvanceOfferPreview(Report5OutputEnvironment.RuntimeDirectory)
            Dim documentContext = DocumentOutputChoice.ReadCurrentDocumentContext(False)
            advanceOfferSourceNumber = documentContext.OfferNumber
            ' Stored for the letterhead comparison in RequireAdvanceFinalPrintContext.
            advanceOfferLetterhead = Not MainForm1.LPrint_Blanko
            advanceOfferReport = report5
            ReportViewer1.ShowPrintButton = True
            ReportViewer1.ReportSource = New InstanceReportSource With {.ReportDocument = report5}
            Text = "Report5 – Anzahlungsangebot A" & documentContext.OfferNumber.ToString(Globalization.CultureInfo.InvariantCulture)
            ReportViewer1.RefreshReport()
        Catch ex As Exception
            CorrectionDialogMessages.Show(Me,
                "Die Angebotsvorschau konnte nicht geöffnet werden (" & ex.GetType().Name & "). " &
                "Keine Rechnungsnummer vergeben. Bitte Angebotsdaten prüfen.",
                "Anzahlungsangebot", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            ' Close is posted with BeginInvoke so it runs after the current handler has finished,
            ' rather than inside the initialisation call.
            BeginInvoke(New Action(Sub() Close()))
        End Try
    End Sub

    ''' <summary>
    ''' The earlier snapshot fields are cleared first, so a failed initialisation cannot leave an
    ''' old report, number, document or PDF path for later save calls.
    ''' </summary>
    Private Sub InitializeAdvancePreview()
        advancePreview = True
        advancePreviewReport = Nothing
        advancePreviewNumber = Nothing
        advancePreviewDocument = Nothing
        advancePreviewPdfPath = Nothing
        normalInvoiceTest = True
        normalInvoiceZugferdEnabled = False
        normalInvoicePdfOnly = True
        Button1.Enabled = False
        RadButton1.Enabled = False
        RadButton2.Enabled = False
        RadButton3.Visible = False
        ReportViewer1.ShowExportButton = False
        ReportViewer1.ShowPrintButton = False
        Try
            ' The advance preview requires the invoice paper type; otherwise it throws before any
            ' report is built.
            If DocumentOutputChoice.IsInvoicePaperSelected() = False Then
                Throw New InvalidOperationException("Die Anzahlungs-Vorschau erfordert RE mit eindeutiger Papierart.")
            End If
            report5 = DocumentOutputChoice.CreateAdvancePreview(Report5OutputEnvironment.RuntimeDirectory)
            advancePreviewZugferd = DocumentOutputChoice.ReadCurrentZugferdEnabled()
            advancePreviewLetterhead = DocumentOutputChoice.UseInvoiceLetterhead
            advancePreviewReport = report5
            advancePreviewNumber = DocumentOutputChoice.CurrentAdvanceNumber()
            ' This flag becomes True only after the report and snapshot are in place.
            ' RequireAdvanceDisketteContext rejects the preview while it is False, so a failed
            ' initialisation blocks later exports.
            normalInvoiceZugferdEnabled = True
            ReportViewer1.ReportSource = New InstanceReportSource With {.ReportDocument = report5}
            Text = "Report5 – Anzahlungsrechnung " & advancePreviewNumber & ""
            RadButton1.Text = "    PDF speichern"
            RadButton2.Text = "    FiBu speichern"
            Button1.Text = "    Mailversand"
            RadButton1.Visible = True
            RadButton2.Visible = True
            Button1.Visible = True
            RadButton1.Enabled = True
            RadButton2.Enabled = True
            Button1.Enabled = True
            ReportViewer1.RefreshReport()
            ReportViewer1.ShowPrintButton = True
            ReportViewer1.ShowExportButton = True
        Catch ex As Exception
            ' On failure all three output buttons are disabled again, because they may already
            ' have been enabled in the Try block.
            Button1.Enabled = False
            RadButton1.Enabled = False
            RadButton2.Enabled = False
            CorrectionDialogMessages.Show(Me,
                "Die Anzahlungs-Vorschau wurde angehalten (" & ex.GetType().Name & "). " &
                "Bitte Datenbank, Belegart und E-Rechnungsformat prüfen. " &
                "Es wird keine normale Rechnung als Ersatz geöffnet.",
                "Anzahlungs-Vorschau", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            BeginInvoke(New Action(Sub() Close()))
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the stored advance document only once per preview and caches it in
    ''' advancePreviewDocument. The context is checked before and after preparation because
    ''' preparation can take time while state changes. The PDF at advancePreviewPdfPath is then
    ''' hashed and compared with the document's Sha256. BitConverter yields text like "AB-0F-…",
    ''' which becomes "ab0f…" after removing dashes and lowering case, to match the stored form.
    ''' </summary>
    Private Function GetAdvancePreviewDocument() As Report5InvoiceStorageDocument
        RequireAdvanceFinalPrintContext()
        If advancePreviewDocument Is Nothing Then
            advancePreviewDocument = DocumentOutputChoice.PrepareAdvanceTransportWithPath(
                Report5OutputEnvironment.RuntimeDirectory,
                IO.Path.Combine(Report5OutputEnvironment.DataDirectory, "Anzahlungen"),
                advancePreviewPdfPath)
        End If
        RequireAdvanceFinalPrintContext()
        DocumentOutputChoice.RequireAdvanceDocument(advancePreviewDocument)
        Using hash = SHA256.Create()
            Using reader = File.OpenRead(advancePreviewPdfPath)
                Dim actualHash = BitConverter.ToString(hash.ComputeHash(reader)).Replace("-", String.Empty).ToLowerInvariant()
                If actualHash <> advancePreviewDocument.Sha256 Then
                    Throw New InvalidOperationException("Die PDF-Quelldatei wurde geändert. Bitte erneut öffnen.")
                End If
            End Using
        End Using
        Return advancePreviewDocument
    End Function

    ''' <summary>
    ''' Fails if the ZUGFeRD flag or the invoice letterhead differs from the values captured at
    ''' preview time. It also fails if the advance mode or ZUGFeRD enablement was lost, if report5
    ''' or the stored preview report is not the expected instance, or if invoice paper is no longer
    ''' selected. After that, the transport context and the current advance number must still match.
    ''' </summary>
    Private Sub RequireAdvanceDisketteContext(expectedReport As Report5)
        If (advancePreviewZugferd <> DocumentOutputChoice.ReadCurrentZugferdEnabled() OrElse
            advancePreviewLetterhead <> DocumentOutputChoice.UseInvoiceLetterhead OrElse
            advancePreview = False OrElse
            normalInvoiceZugferdEnabled = False OrElse
            expectedReport Is Nothing OrElse
            Not ReferenceEquals(report5, expectedReport) OrElse
            Not ReferenceEquals(advancePreviewReport, expectedReport)) OrElse
            DocumentOutputChoice.IsInvoicePaperSelected() = False Then
            Throw New InvalidOperationException("Bitte die Anzahlungs-Vorschau erneut öffnen.")
        End If
        DocumentOutputChoice.RequireAdvanceTransportContext(Nothing)
        If DocumentOutputChoice.CurrentAdvanceNumber() <> advancePreviewNumber Then
            Throw New InvalidOperationException("Die geöffnete Anzahlungsrechnung wurde gewechselt.")
        End If
    End Sub

    ''' <summary>
    ''' Only PDF is accepted; other formats show a message and return before the pending flag is
    ''' touched.
    ''' </summary>
    Private Sub QueueAdvanceDisketteExport(format As String)
        If String.Equals(format, "PDF", StringComparison.OrdinalIgnoreCase) = False Then
            CorrectionDialogMessages.Show(Me,
                "Bitte PDF auswählen. Für die Anzahlungs-Ausgabe sind andere Exportformate gesperrt.",
                "Anzahlungs-PDF", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
            Return
        End If
        ' CompareExchange sets the pending flag from 0 to 1 only if no export is running. A second
        ' request while one is pending returns silently, so repeated clicks queue one save.
        If Threading.Interlocked.CompareExchange(invoiceViewerExportPending, 1, 0) <> 0 Then Return
        ' report5 is captured at request time, so the queued save checks against the report the
        ' user was looking at when they clicked.
        Dim expectedReport As Report5 = report5
        Try
            RequireAdvanceDisketteContext(expectedReport)
            BeginInvoke(New Action(Sub() SaveAdvanceDisketteTest(expectedReport)))
        Catch ex As Exception
            ' Releases the pending flag when the export is never queued; otherwise
            ' SaveAdvanceDisketteTest releases it in its Finally block.
            Threading.Interlocked.Exchange(invoiceViewerExportPending, 0)
            CorrectionDialogMessages.Show(Me,
                "Anzahlungs-PDF angehalten (" & ex.GetType().Name & "). Bitte die Vorschau erneut öffnen.",
                "Anzahlungs-PDF", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Shared, so it works only from its arguments and the document service. The target must be
    ''' rooted and end in .pdf, compared without regard to case. A relative name such as "a.pdf" is
    ''' rejected even though GetFullPath would have resolved it. The target folder is created if
    ''' missing, and the PDF bytes are copied from the document before writing.
    ''' </summary>
    Friend Shared Function SaveAdvanceDisketteDocument(document As Report5InvoiceStorageDocument,
                                                      target As String,
                                                      testBaseDirectory As String) As String
        DocumentOutputChoice.RequireAdvanceTransportContext(Nothing)
        DocumentOutputChoice.RequireAdvanceDocument(document)
        Dim fileName = IO.Path.GetFullPath(target)
        If IO.Path.IsPathRooted(target) = False OrElse
            String.Equals(IO.Path.GetExtension(fileName), ".pdf", StringComparison.OrdinalIgnoreCase) = False Then
            Throw New InvalidOperationException("Absoluter PDF-Dateiname erforderlich.")
        End If
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(fileName))
        InvoiceFileSystemStorage.SaveChosenPdf(fileName, document.CopyPdfBytes())
        Return fileName
    End Function

    ''' <summary>
    ''' Runs after QueueAdvanceDisketteExport through BeginInvoke. The context is checked on entry,
    ''' again after the document is prepared, and again after the file dialog closes, because data
    ''' can change while the user picks a file name.
    ''' </summary>
    Private Sub SaveAdvanceDisketteTest(expectedReport As Report5)
        Dim oldCursor = Cursor
        Dim oldWaitCursor = UseWaitCursor
        Dim oldViewerCursor = ReportViewer1.Cursor
        Try
            RequireAdvanceDisketteContext(expectedReport)
            UseWaitCursor = True
            Cursor = Cursors.WaitCursor
            ReportViewer1.Cursor = Cursors.WaitCursor

            Dim testBaseDirectory = IO.Path.Combine(Report5OutputEnvironment.DataDirectory, "Anzahlungen")
            Dim document = GetAdvancePreviewDocument()
            RequireAdvanceDisketteContext(expectedReport)
            ' The dialog starts in the customer's output folder, derived from the document's
            ' contact, which is created if it does not exist yet.
            Dim customerOutputDirectory = DocumentOutputChoice.ContactOutputDirectory(document.ContactId)
            IO.Directory.CreateDirectory(customerOutputDirectory)

            ' Normal cursors are restored before the modal dialog opens.
            UseWaitCursor = oldWaitCursor
            Cursor = oldCursor
            ReportViewer1.Cursor = oldViewerCursor
            Using dialog As New SaveFileDialog With {
                    .Title = "Anzahlungsrechnung: PDF speichern",
                    .InitialDirectory = customerOutputDirectory,
                    .Filter = "PDF (*.pdf)|*.pdf",
                    .DefaultExt = "pdf",
                    .AddExtension = True,
                    .RestoreDirectory = True,
                    .FileName = document.FileName
                    }
                ' Cancelling returns through Finally, which still clears the pending export flag.
                If dialog.ShowDialog(Me) <> DialogResult.OK Then Return

                RequireAdvanceDisketteContext(expectedReport)
                UseWaitCursor = True
                Cursor = Cursors.WaitCursor
                ReportViewer1.Cursor = Cursors.WaitCursor
                ' The document is fetched again after the dialog so the PDF hash is checked right
                ' before writing.
                document = GetAdvancePreviewDocument()
                Dim savedFile = SaveAdvanceDisketteDocument(document, dialog.FileName, testBaseDirectory)
                UseWaitCursor = oldWaitCursor
                Cursor = oldCursor
                ReportViewer1.Cursor = oldViewerCursor
                CorrectionDialogMessages.Show(Me,
                    DocumentOutputChoice.PdfFormatMessage(document.IsZugferd) & Environment.NewLine &
                    savedFile,
                    "Anzahlungs-PDF", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
            End Using
        Catch ex As Exception
            CorrectionDialogMessages.Show(Me,
                "Anzahlungs-PDF angehalten (" & ex.GetType().Name & "). " &
                "Bitte Arbeitsordner und Dateiname prüfen. ",
                "Anzahlungs-PDF", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
        Finally
            UseWaitCursor = oldWaitCursor
            Cursor = oldCursor
            ReportViewer1.Cursor = oldViewerCursor
            ' Always releases the export flag, whether the save succeeded, failed or was
            ' cancelled, so later exports are possible.
            Threading.Interlocked.Exchange(invoiceViewerExportPending, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Only forwards to the standing-preview actions; advance previews add no actions of their own
    ''' here.
    ''' </summary>
    Private Function TryAdvancePreviewAction(action As String) As Boolean
        If TryStandingPreviewAction(action) Then Return True
        Return False
    End Function

    ''' <summary>
    ''' True only when several conditions hold together. The test connection's host and database
    ''' must match the output environment, ignoring case, and the port must be equal. A normal
    ''' invoice test with ZUGFeRD must be active, with no correction, advance or final mode. A
    ''' report must exist, Lizname must equal "RENVEREL", and RPrint must be the only print flag
    ''' set.
    ''' </summary>
    Private Function AdvanceFormTestAllowed() As Boolean
        Dim connection = CancellationTestConnection()
        Return String.Equals(connection.Host, Report5OutputEnvironment.Server, StringComparison.OrdinalIgnoreCase) AndAlso
            String.Equals(connection.Database, Report5OutputEnvironment.Database, StringComparison.OrdinalIgnoreCase) AndAlso
            connection.Port = Report5OutputEnvironment.Port AndAlso
            normalInvoiceTest AndAlso normalInvoiceZugferdEnabled AndAlso
            numberedCorrectionTest = False AndAlso advancePreview = False AndAlso finalInvoicePreview = False AndAlso
            report5 IsNot Nothing AndAlso
            MainForm1.Lizname = "RENVEREL" AndAlso
            MainForm1.RPrint AndAlso MainForm1.LPrint = False AndAlso
            MainForm1.RPrint_Blanko = False AndAlso MainForm1.LPrint_Blanko = False
    End Function

    ''' <summary>
    ''' Depth-first search of the control tree for the first ToolStrip holding an item keyed
    ''' "toggleSearch"; returns Nothing when no control matches.
    ''' </summary>
    Private Shared Function FindAdvanceTestToolbar(control As Control) As ToolStrip
        Dim toolbar = TryCast(control, ToolStrip)
        If toolbar IsNot Nothing AndAlso toolbar.Items.ContainsKey("toggleSearch") Then Return toolbar
        For Each child As Control In control.Controls
            Dim found = FindAdvanceTestToolbar(child)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    Private Sub InitializeAdvanceFormTest(sender As Object, e As EventArgs) Handles Me.Shown
    End Sub

    ''' <summary>
    ''' Throws unless the form test is allowed, report5 is still the captured test report, and the
    ''' current AktReNr, trimmed, equals the stored source number.
    ''' </summary>
    Private Sub RequireAdvanceFormTestContext()
        If AdvanceFormTestAllowed() = False OrElse ReferenceEquals(report5, advanceTestReport) = False OrElse
            Convert.ToString(MainForm1.AktReNr, Globalization.CultureInfo.InvariantCulture).Trim() <> advanceTestSourceNumber Then
            Throw New InvalidOperationException("Bitte eine normale Report5-Rechnung mit aktivem ZUGFeRD in der aktuellen Datenbank neu oeffnen.")
        End If
    End Sub

End Class
