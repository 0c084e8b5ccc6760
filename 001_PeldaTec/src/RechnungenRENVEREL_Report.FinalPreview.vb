' Routes PDF exports from the report viewer's diskette button on the invoice form and writes the
' chosen PDF to disk. The ExportBegin handler picks a path from the preview flags, cancels the
' viewer's own export and queues a save with BeginInvoke, so the save dialog runs after the event
' has returned. The queued saves share the invoiceViewerExportPending flag:
' Interlocked.CompareExchange lets only one export be queued at a time, and each queued save in
' this file clears the flag when it ends or fails. The saves capture the report instance at queue
' time and check the context again after the modal save dialog, so a preview switched in the
' meantime stops with a message naming only the exception type. The final-invoice path caches a
' prepared storage document and verifies its source file by SHA-256 before every use.
Imports System.Globalization
Imports System.IO
Imports System.Security.Cryptography
Imports System.Threading
Imports Telerik.Reporting
Imports Telerik.WinControls.UI
Imports Telerik.ReportViewer.WinForms

Partial Public Class RechnungenRENVEREL_Report
    Inherits RadForm

    ''' <summary>
    ''' Handles the viewer's export button. The flags are tested in a fixed order and the first
    ''' match wins, so a standing preview takes the regular Report5 path even if other flags are
    ''' set. Every branch that handles the export sets e.Cancel, so the viewer writes no file of its
    ''' own.
    ''' </summary>
    Private Sub NormalInvoiceExportBegin(ByVal sender As Object, ByVal e As Telerik.ReportViewer.Common.ExportBeginEventArgs) _
        Handles ReportViewer1.ExportBegin
        If standingPreview Then
            e.Cancel = True
            QueueRegularReport5ViewerExport(e.Format)
            Return
        End If

        If finalInvoicePreview Then
            e.Cancel = True
            QueueFinalDisketteExport(e.Format)
            Return
        End If

        If advanceOfferPreview Then
            e.Cancel = True
            QueueRegularReport5ViewerExport(e.Format)
            Return
        End If

        If advancePreview Then
            e.Cancel = True
            QueueAdvanceDisketteExport(e.Format)
            Return
        End If

        ' A RENVEREL license with a loaded report goes to the regular path, so the normal-invoice
        ' test below is reached only when report5 is Nothing or the license name differs.
        If report5 IsNot Nothing AndAlso MainForm1.Lizname = "RENVEREL" Then
            e.Cancel = True
            QueueRegularReport5ViewerExport(e.Format)
            Return
        End If

        ' Without the normal-invoice test flag the event is left uncancelled, and the viewer's
        ' built-in export runs.
        If Not normalInvoiceTest Then
            Return
        End If

        e.Cancel = True
        ' Rejects any format other than PDF, a missing report, and a ZUGFeRD-enabled invoice whose
        ' export data is missing. The format comparison ignores case, so "pdf" passes.
        If Not String.Equals(e.Format, "PDF", StringComparison.OrdinalIgnoreCase) OrElse report5 Is Nothing OrElse
           (normalInvoiceZugferdEnabled AndAlso invoiceExport Is Nothing) Then
            MessageBox.Show(Me, "Bitte beim Diskettensymbol PDF auswaehlen. Die Datei wird ausschliesslich im vorgesehenen Ablageordner gespeichert.", "ZUGFeRD")
            Return
        End If
        ' Sets the pending flag from 0 to 1 atomically. If another export already holds it, the
        ' click is dropped without a message. The flag stays 1 until the queued call's Finally or
        ' the catch below resets it.
        If Interlocked.CompareExchange(invoiceViewerExportPending, 1, 0) <> 0 Then Return
        Try
            ' BeginInvoke defers the save until the ExportBegin event has returned, so the dialog
            ' is not opened from inside the viewer's event.
            BeginInvoke(CType(
                Sub()
                    Try
                        ' A form closed before the queued call runs saves nothing, but the Finally
                        ' still releases the flag.
                        If Not IsDisposed AndAlso Not Disposing Then TrySaveNormalInvoiceTest()
                    Finally
                        Interlocked.Exchange(invoiceViewerExportPending, 0)
                    End Try
                End Sub, Action))
        Catch exception As InvalidOperationException
            ' BeginInvoke throws InvalidOperationException when the form has no window handle. The
            ' flag must be released here because the queued Finally will never run.
            Interlocked.Exchange(invoiceViewerExportPending, 0)
            If Not IsDisposed AndAlso Not Disposing Then
                MessageBox.Show(Me, "Die PDF-Ausgabe konnte nicht geöffnet werden. Bitte die Vorschau erneut öffnen.", "ZUGFeRD")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Throws unless the preview that was current when the export was queued is still current.
    ''' Standing and offer previews only need the same report instance with an unchanged name. The
    ''' normal RENVEREL path also derives the expected name from the current document number.
    ''' </summary>
    Private Sub RequireRegularReport5PdfContext(ByVal expectedReport As Report5, ByVal frozenName As String)
        RequireReport5OutputEnvironment()
        If standingPreview Then
            If expectedReport Is Nothing OrElse
               Not Object.ReferenceEquals(expectedReport, report5) OrElse expectedReport.Name <> frozenName Then
                Throw New InvalidOperationException("Dauerrechnungsvorschau wurde gewechselt.")
            End If
            RequireStandingPreviewContext()
            Return
        End If
        If advanceOfferPreview Then
            If expectedReport Is Nothing OrElse
               Not Object.ReferenceEquals(expectedReport, report5) OrElse expectedReport.Name <> frozenName Then
                Throw New InvalidOperationException("Die Angebotsvorschau wurde gewechselt.")
            End If
            RequireAdvanceFinalPrintContext()
            Return
        End If
        If MainForm1.Lizname <> "RENVEREL" OrElse expectedReport Is Nothing OrElse
           Not Object.ReferenceEquals(report5, expectedReport) OrElse expectedReport.Name <> frozenName Then
            Throw New InvalidOperationException("Bitte den normalen Report5-Beleg erneut oeffnen.")
        End If
        If numberedCorrectionTest Then
            RequireNumberedCorrectionContext(Nothing)
            Return
        End If
        Dim number As Long
        Dim expectedName As String
        ' Exactly one document kind must be active: invoice printing (normal or blank) with no
        ' offer printing, or offer printing with no invoice printing. Both or neither throw.
        If (MainForm1.RPrint OrElse MainForm1.RPrint_Blanko) AndAlso Not MainForm1.LPrint AndAlso Not MainForm1.LPrint_Blanko Then
            ' The number is converted to text and must parse to a positive Long; 0, negative or
            ' non-numeric values throw.
            If Not Long.TryParse(Convert.ToString(MainForm1.AktReNr, CultureInfo.InvariantCulture), number) OrElse number <= 0 Then
                Throw New InvalidOperationException("Rechnungsnummer fehlt.")
            End If
            expectedName = "Rechnung_RENVEREL_R" & number.ToString(CultureInfo.InvariantCulture)
            If normalInvoiceZugferdEnabled AndAlso invoiceExport Is Nothing Then
                Throw New InvalidOperationException("Gepruefte ZUGFeRD-Ausgabe fehlt.")
            End If
        ElseIf (MainForm1.LPrint OrElse MainForm1.LPrint_Blanko) AndAlso Not MainForm1.RPrint AndAlso Not MainForm1.RPrint_Blanko Then
            If Not Long.TryParse(Convert.ToString(MainForm1.AktANr, CultureInfo.InvariantCulture), number) OrElse number <= 0 Then
                Throw New InvalidOperationException("Angebotsnummer fehlt.")
            End If
            ' For offer 42 the expected name is "Angebot_RENVEREL_A42". Offers need no ZUGFeRD
            ' export data.
            expectedName = "Angebot_RENVEREL_A" & number.ToString(CultureInfo.InvariantCulture)
        Else
            Throw New InvalidOperationException("Belegart wurde gewechselt.")
        End If
        ' With number 123 the expected name is "Rechnung_RENVEREL_R123". A frozen name is accepted
        ' only if it equals that or starts with "Rechnung_RENVEREL_R123 vom ". The " vom " suffix
        ' keeps R12 from matching a report named for R123.
        If frozenName <> expectedName AndAlso Not frozenName.StartsWith(expectedName & " vom ", StringComparison.Ordinal) Then
            Throw New InvalidOperationException("Beleg wurde gewechselt.")
        End If
    End Sub

    ''' <summary>
    ''' Starts the regular Report5 PDF save. The report and its name are captured now, so the
    ''' deferred save compares against what was shown when the button was pressed, not against
    ''' whatever is loaded later.
    ''' </summary>
    Private Sub QueueRegularReport5ViewerExport(ByVal format As String)
        If Not String.Equals(format, "PDF", StringComparison.OrdinalIgnoreCase) Then
            MessageBox.Show(Me, "Bitte PDF auswaehlen. Nur dieser Export enthaelt die gepruefte Rechnung und die Schriftkorrektur.", "Report5")
            Return
        End If
        If Interlocked.CompareExchange(invoiceViewerExportPending, 1, 0) <> 0 Then
            Return
        End If
        Dim expectedReport = report5
        Dim frozenName = expectedReport.Name
        Try
            ' Checking before queuing reports a switched document at once. The deferred save
            ' checks again because the state can change before it runs.
            RequireRegularReport5PdfContext(expectedReport, frozenName)
            BeginInvoke(CType(Sub() SaveRegularReport5ViewerPdf(expectedReport, frozenName), Action))
        Catch exception As Exception
            ' After a failed check or a failed BeginInvoke the pending flag is released, so the
            ' next click can queue again.
            Interlocked.Exchange(invoiceViewerExportPending, 0)
            MessageBox.Show(Me, "PDF-Ausgabe angehalten (" & exception.GetType().Name & "). Bitte den Beleg erneut oeffnen.",
                           "Report5")
        End Try
    End Sub

    ''' <summary>
    ''' The deferred save queued by QueueRegularReport5ViewerExport. The context is checked again
    ''' when the call runs, after the dialog and after rendering; the pending flag is cleared on
    ''' every path.
    ''' </summary>
    Private Sub SaveRegularReport5ViewerPdf(ByVal expectedReport As Report5, ByVal frozenName As String)
        Try
            ' The form can be closed between queuing and running.
            If IsDisposed OrElse Disposing Then Return
            RequireRegularReport5PdfContext(expectedReport, frozenName)
            Using savePdf As New SaveFileDialog()
                savePdf.Title = "Report5: PDF speichern"
                savePdf.Filter = "PDF (*.pdf)|*.pdf"
                savePdf.DefaultExt = "pdf"
                savePdf.AddExtension = True
                savePdf.RestoreDirectory = True
                ' The report name may carry a date with separators that a file name cannot hold.
                savePdf.FileName = String.Join("_", frozenName.Split(Path.GetInvalidFileNameChars())) & ".pdf"
                If savePdf.ShowDialog(Me) <> DialogResult.OK Then Return
                Dim selectedPath = Path.GetFullPath(savePdf.FileName)
                ' The modal dialog lets other events run, so the context is checked again after
                ' it. Rendering can take time, so it is checked once more before the file is
                ' written.
                RequireRegularReport5PdfContext(expectedReport, frozenName)
                Cursor = Cursors.WaitCursor
                Dim pdf = RenderPdfDocument(expectedReport)
                RequireRegularReport5PdfContext(expectedReport, frozenName)
                InvoiceFileSystemStorage.SaveChosenPdf(selectedPath, pdf)
                ' Restored here so the confirmation box shows a normal cursor; the Finally
                ' restores it again on every other path.
                Cursor = Cursors.Default
                MessageBox.Show(Me, "Die PDF wurde gespeichert." & Environment.NewLine & selectedPath, "Report5")
            End Using
        Catch exception As Exception
            MessageBox.Show(Me, "PDF-Ausgabe angehalten (" & exception.GetType().Name & "). Bitte den Beleg erneut oeffnen.",
                            "Report5")
        Finally
            [Cursor] = Cursors.Default
            Interlocked.Exchange(invoiceViewerExportPending, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Guards the offer test output and returns the current offer number. It requires the marker
    ''' file normal-output-test.enabled in the test data directory, no normal-invoice test and no
    ''' invoice export, a RENVEREL license with only normal offer printing active, and the same
    ''' report instance.
    ''' </summary>
    Private Function RequireOfferDisketteTestContext(ByVal expectedReport As Report5,
                                                     Optional ByVal expectedNumber As Long = 0) As Long
        Dim testFile = Path.Combine(ReadTestDataDirectory, "normal-output-test.enabled")
        If Not File.Exists(testFile) OrElse normalInvoiceTest OrElse invoiceExport IsNot Nothing OrElse
           MainForm1.Lizname <> "RENVEREL" OrElse Not MainForm1.LPrint OrElse MainForm1.RPrint OrElse
           MainForm1.RPrint_Blanko OrElse MainForm1.LPrint_Blanko OrElse expectedReport Is Nothing OrElse
           Not Object.ReferenceEquals(report5, expectedReport) Then
            Throw New InvalidOperationException("Nur das geoeffnete normale RENVEREL-Angebot ist freigegeben.")
        End If
        Dim number As Long
        ' NumberStyles.None after Trim accepts only plain digits: " 42 " gives 42, while "+42",
        ' "4.2" or "4,2" fail. An expectedNumber of 0 skips the comparison. The report name must
        ' start with "Angebot_RENVEREL_A42 vom ".
        If Not Long.TryParse(Convert.ToString(MainForm1.AktANr, CultureInfo.InvariantCulture).Trim(),
                        NumberStyles.None, CultureInfo.InvariantCulture, number) OrElse number <= 0 OrElse
           (expectedNumber > 0 AndAlso number <> expectedNumber) OrElse Not expectedReport.Name.StartsWith(
                                         "Angebot_RENVEREL_A" & number.ToString(CultureInfo.InvariantCulture) &
                                         " vom ", StringComparison.Ordinal) Then
            Throw New InvalidOperationException("Das Angebot wurde gewechselt.")
        End If
        ' The connection string from the settings holds the placeholders XXX, YYY, ZZZ and PPP.
        ' They are replaced with the login's server, database, port and password, and the
        ' resulting host, database and port must equal the configured test target.
        Dim builder As New Devart.Data.MySql.MySqlConnectionStringBuilder(
                My.MySettings.Default.PELDATECConnectionString1.Replace("XXX", LoginForm1.Servername).
                Replace("YYY", LoginForm1.DBPeldaTecName).Replace("ZZZ", LoginForm1.Port).
                Replace("PPP", LoginForm1.PWRenverelMgtuser))
        If Not String.Equals(builder.Host, ReadTestServer, StringComparison.OrdinalIgnoreCase) OrElse
           Not String.Equals(builder.Database, ReadTestDatabase, StringComparison.OrdinalIgnoreCase) OrElse
           builder.Port <> ReadTestPort Then
            Throw New InvalidOperationException("Nur die freigegebene Datenbank ist erlaubt.")
        End If
        ' Callers can pass this number back as expectedNumber, so later checks detect a different
        ' offer.
        Return number
    End Function

    ''' <summary>
    ''' Saves the offer PDF of the test run into a fixed folder under the test data directory.
    ''' Unlike the viewer paths, it does not use the pending flag.
    ''' </summary>
    Private Sub SaveOfferDisketteTest(ByVal expectedReport As Report5, ByVal number As Long)
        Try
            RequireOfferDisketteTestContext(expectedReport, number)
            Dim offerDirectory = Path.GetFullPath(
                Path.Combine(ReadTestDataDirectory, "NormaleAusgabe", "Angebote", "PDF"))
            Directory.CreateDirectory(offerDirectory)
            Using savePdf As New SaveFileDialog()
                savePdf.Title = "Report5-Angebot: PDFablage"
                savePdf.InitialDirectory = offerDirectory
                savePdf.Filter = "PDF-Angebot (*.pdf)|*.pdf"
                savePdf.DefaultExt = "pdf"
                savePdf.AddExtension = True
                savePdf.RestoreDirectory = True
                ' For offer 42 the suggested name is Angebot_RENVEREL_A42-yyyyMMdd-HHmmss.pdf with
                ' the current local time, so repeated saves suggest different names.
                savePdf.FileName = "Angebot_RENVEREL_A" & number.ToString(CultureInfo.InvariantCulture) & "-" _
                                   & DateTime.Now.ToString("yyyyMMdd-HHmmss", CultureInfo.InvariantCulture) & ".pdf"
                If savePdf.ShowDialog(Me) <> DialogResult.OK Then
                    Return
                End If
                Dim selectedPath = Path.GetFullPath(savePdf.FileName)
                ' The user can browse anywhere in the dialog, so the chosen path must lie directly
                ' in the offer folder and end in .pdf, both compared without case. A file in a
                ' subfolder such as PDF\old\x.pdf is rejected.
                If Not String.Equals(Path.GetDirectoryName(selectedPath), offerDirectory,
                                     StringComparison.OrdinalIgnoreCase) OrElse
                   Not String.Equals(Path.GetExtension(selectedPath), ".pdf",
                                     StringComparison.OrdinalIgnoreCase) Then
                    Throw New InvalidOperationException("Nur eine PDF direkt im Angebotsordner ist erlaubt.")
                End If
                ' Checked again after the dialog and after rendering, because the offer can change
                ' while either runs.
                RequireOfferDisketteTestContext(expectedReport, number)
                Cursor = Cursors.WaitCursor
                Dim pdf = RenderPdfDocument(expectedReport)
                RequireOfferDisketteTestContext(expectedReport, number)
                InvoiceFileSystemStorage.SaveNewPdf(selectedPath, pdf)
                MessageBox.Show(Me, "Das normale Angebots-PDF wurde im Ablageordner gespeichert. Keine Rechnungs-XML und keine PDF/A-Pruefung." &
                                Environment.NewLine & selectedPath, "Angebots-PDF")
            End Using
        Catch exception As Exception
            MessageBox.Show(Me, "Das Angebots-PDF wurde nicht freigegeben (" & exception.GetType().Name &
                            "). Bitte PDF-Dateiname, Angebotsordner und Datenbank pruefen.",
                            "Angebots-PDF")
        Finally
            [Cursor] = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Runs the queued normal-invoice export. The advance-preview handler is tried first with the
    ''' action "PDF", or "FIBU" when forAccounting is True; a True result means that handler took
    ''' the action. Otherwise the method only checks the output environment during a normal-invoice
    ''' test and returns False.
    ''' </summary>
    Private Function TrySaveNormalInvoiceTest(Optional ByVal forAccounting As Boolean = False) As Boolean
        If TryAdvancePreviewAction(If(forAccounting, "FIBU", "PDF")) Then Return True
        If normalInvoiceTest Then RequireReport5OutputEnvironment()
        Return False
    End Function

    ''' <summary>
    ''' Switches the form into the final-invoice preview. All flags and buttons are first put into
    ''' the locked state, so a failure part-way leaves only what the steps below had already
    ''' enabled.
    ''' </summary>
    Private Sub InitializeFinalInvoicePreview(ByVal request As FinalInvoicePreviewRequest)
        finalInvoicePreview = True
        ' Clearing the cached document and its PDF path makes GetFinalPreviewDocument prepare a
        ' new one for this preview.
        finalPreviewDocument = Nothing
        finalPreviewPdfPath = Nothing
        normalInvoiceTest = True
        ' Kept False until the report is built. RequireFinalPreviewContext demands True, so a
        ' half-initialized preview fails every export check.
        normalInvoiceZugferdEnabled = False
        normalInvoicePdfOnly = True
        Button1.Enabled = False
        RadButton1.Enabled = False
        RadButton2.Enabled = False
        RadButton3.Visible = False
        ReportViewer1.ShowExportButton = False
        ReportViewer1.ShowPrintButton = False
        Try
            If request Is Nothing OrElse Not DocumentOutputChoice.IsInvoicePaperSelected() Then
                Throw New InvalidOperationException("Schlussrechnung nur über RE mit eindeutiger Papierart.")
            End If
            ' The numbers are copied, so later changes to the request's list do not alter the
            ' selection that every check compares against.
            finalPreviewNumbers = New List(Of Long)(request.Numbers)
            finalPreviewData = DocumentOutputChoice.RequireCurrentFinalSelection(
                    request.Data, finalPreviewNumbers, Report5OutputEnvironment.RuntimeDirectory)
            report5 = Report5.CreateFinalInvoiceTest(finalPreviewData, finalPreviewNumbers)
            ' The ZUGFeRD and letterhead settings are captured here; RequireFinalPreviewContext
            ' throws if either differs later.
            finalPreviewZugferd = DocumentOutputChoice.ReadCurrentZugferdEnabled()
            finalPreviewLetterhead = DocumentOutputChoice.UseInvoiceLetterhead
            report5.ApplyInvoicePaper(finalPreviewLetterhead)
            finalPreviewReport = report5
            normalInvoiceZugferdEnabled = True
            ReportViewer1.ReportSource = New InstanceReportSource With {.ReportDocument = report5}
            ' The title shows the snapshot number once the final invoice has a number; otherwise
            ' it shows "zu A" with the offer number, for example "zu A42".
            Text = "Report5 – Schlussrechnung " &
                If(finalPreviewData.Full.InvoiceNumber > 0, finalPreviewData.FullSnapshot.Number,
                   "zu A" & finalPreviewData.Context.OfferNumber.ToString(CultureInfo.InvariantCulture)) & ""
            RadButton1.Text = "    PDF speichern"
            RadButton1.Visible = True
            RadButton1.Enabled = True
            ' Accounting, mail and the viewer's export button are enabled only for an invoice that
            ' has a number and that the context marks as numbered. RequireFinalDisketteContext
            ' applies the same condition before any export.
            If finalPreviewData.Full.InvoiceNumber > 0 AndAlso
               finalPreviewData.Context.IsNumbered Then
                RadButton2.Text = "    FiBu speichern"
                RadButton2.Enabled = True
                Button1.Text = "    Mailversand"
                Button1.Enabled = True
                ReportViewer1.ShowExportButton = True
            End If
            ' Printing needs only a positive invoice number.
            ReportViewer1.ShowPrintButton = finalPreviewData.Full.InvoiceNumber > 0
            ReportViewer1.RefreshReport()
        Catch ex As Exception
            RadButton1.Enabled = False
            CorrectionDialogMessages.Show(Me,
                "Die Schlussrechnungs-Vorschau wurde angehalten (" & ex.GetType().Name &
                "). Bitte Schlussbeleg und Anzahlungszuordnung pruefen. Keine weitere Rechnungsnummer vergeben.",
                "Schlussrechnungs",
                MessageBoxButtons.OK, MessageBoxIcon.Warning,
                MessageBoxDefaultButton.Button1)
            ' The close is queued rather than called directly, so it runs after this method has
            ' returned.
            BeginInvoke(CType(Sub() Close(), Action))
        End Try
    End Sub

    ''' <summary>
    ''' Throws if anything the final preview was built from has changed: the ZUGFeRD or letterhead
    ''' setting, the preview flags, the captured data or the report instance. It then checks the
    ''' stored selection against the current data again.
    ''' </summary>
    Private Sub RequireFinalPreviewContext()
        If finalPreviewZugferd <> DocumentOutputChoice.ReadCurrentZugferdEnabled() OrElse
           finalPreviewLetterhead <> DocumentOutputChoice.UseInvoiceLetterhead OrElse
           Not finalInvoicePreview OrElse Not normalInvoiceZugferdEnabled OrElse
           finalPreviewData Is Nothing OrElse finalPreviewNumbers Is Nothing OrElse
           finalPreviewReport Is Nothing OrElse
           Not Object.ReferenceEquals(report5, finalPreviewReport) OrElse
           Not DocumentOutputChoice.IsInvoicePaperSelected() Then
            Throw New InvalidOperationException("Schlussrechnungs-Vorschau wurde gewechselt.")
        End If
        DocumentOutputChoice.RequireCurrentFinalSelection(
            finalPreviewData, finalPreviewNumbers, Report5OutputEnvironment.RuntimeDirectory)
    End Sub

    Private Sub RequireFinalDisketteContext(ByVal expectedReport As Report5)
        RequireFinalPreviewContext()
        ' A numbered final invoice is required. The report passed in must be both the loaded
        ' report and the one built for the preview.
        If Not (finalPreviewData.Full.InvoiceNumber > 0 AndAlso
                finalPreviewData.Context.IsNumbered AndAlso
                expectedReport IsNot Nothing AndAlso
                Object.ReferenceEquals(report5, expectedReport) AndAlso
                Object.ReferenceEquals(finalPreviewReport, expectedReport)) Then
            Throw New InvalidOperationException("Bitte die nummerierte Schlussrechnung erneut oeffnen.")
        End If
    End Sub

    ''' <summary>
    ''' Queues the final-invoice PDF save behind the shared pending flag. It captures the current
    ''' report, so the deferred save can tell whether the preview was replaced.
    ''' </summary>
    Private Sub QueueFinalDisketteExport(ByVal format As String)
        If Not String.Equals(format, "PDF", StringComparison.OrdinalIgnoreCase) Then
            CorrectionDialogMessages.Show(Me,
                "Bitte PDF auswaehlen. Andere Exportformate sind fuer die Schlussrechnungs-" &
                "Ausgabe gesperrt.", "Schlussrechnungs-PDF",
                MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
            Return
        End If
        If Interlocked.CompareExchange(invoiceViewerExportPending, 1, 0) <> 0 Then Return
        Dim expectedReport = report5
        Try
            RequireFinalDisketteContext(expectedReport)
            BeginInvoke(CType(Sub() SaveFinalDisketteTest(expectedReport), Action))
        Catch exception As Exception
            Interlocked.Exchange(invoiceViewerExportPending, 0)
            CorrectionDialogMessages.Show(Me, "Schlussrechnungs-PDF angehalten (" &
                           exception.GetType().Name & "). Bitte die Vorschau erneut oeffnen.",
                           "Schlussrechnungs-PDF",
                           MessageBoxButtons.OK, MessageBoxIcon.None,
                           MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Writes an already prepared final document to the chosen path and returns the full path. The
    ''' document is checked against the data first. The target must be absolute and end in .pdf in
    ''' any case, so "C:\Out\R1.PDF" passes and "R1.pdf" throws. A missing folder is created, and
    ''' the PDF bytes come from CopyPdfBytes.
    ''' </summary>
    Friend Shared Function SaveFinalDisketteDocument(ByVal data As FinalInvoiceSelectionData,
                                                     ByVal selected As IList(Of Long),
                                                     ByVal runtime As String,
                                                     ByVal document As Report5InvoiceStorageDocument,
                                                     ByVal target As String,
                                                     ByVal testRoot As String) As String
        DocumentOutputChoice.RequireFinalDocument(data, selected, runtime, document)
        Dim finalPath = Path.GetFullPath(target)
        ' The rooted test uses the raw target, because GetFullPath would turn a relative name into
        ' an absolute one.
        If Not Path.IsPathRooted(target) OrElse
           Not String.Equals(Path.GetExtension(finalPath), ".pdf",
                             StringComparison.OrdinalIgnoreCase) Then
            Throw New InvalidOperationException("Absoluter PDF-Dateiname erforderlich.")
        End If
        Directory.CreateDirectory(Path.GetDirectoryName(finalPath))
        InvoiceFileSystemStorage.SaveChosenPdf(finalPath, document.CopyPdfBytes())
        Return finalPath
    End Function

    ''' <summary>
    ''' Runs the queued final-invoice save. The previous cursor states of the form and the viewer
    ''' are saved first, so every exit can restore them.
    ''' </summary>
    Private Sub SaveFinalDisketteTest(ByVal expectedReport As Report5)
        Dim previousCursor = [Cursor]
        Dim previousUseWaitCursor = UseWaitCursor
        Dim viewerPreviousCursor = ReportViewer1.Cursor
        Try
            RequireFinalDisketteContext(expectedReport)
            UseWaitCursor = True
            [Cursor] = Cursors.WaitCursor
            ReportViewer1.Cursor = Cursors.WaitCursor
            ' The first call prepares the document, which can take time, hence the wait cursor;
            ' later calls reuse the cached document.
            Dim document = GetFinalPreviewDocument()
            Dim finalDir = Path.Combine(Report5OutputEnvironment.DataDirectory, "Schlussrechnungen")
            Dim initialDir = DocumentOutputChoice.ContactOutputDirectory(document.ContactId)
            Directory.CreateDirectory(initialDir)
            ' The cursors are restored before the dialog, so the user does not see a wait cursor
            ' while choosing a file.
            UseWaitCursor = previousUseWaitCursor
            [Cursor] = previousCursor
            ReportViewer1.Cursor = viewerPreviousCursor
            Using save As New SaveFileDialog With {
                    .Title = "Schlussrechnung: PDF speichern",
                    .InitialDirectory = initialDir,
                    .Filter = "PDF (*.pdf)|*.pdf", .DefaultExt = "pdf",
                    .AddExtension = True, .RestoreDirectory = True,
                    .FileName = document.FileName}
                If save.ShowDialog(Me) <> DialogResult.OK Then Return
                ' Checked again after the modal dialog. The document is fetched again, so its
                ' source file hash is verified right before writing.
                RequireFinalDisketteContext(expectedReport)
                UseWaitCursor = True
                [Cursor] = Cursors.WaitCursor
                ReportViewer1.Cursor = Cursors.WaitCursor
                document = GetFinalPreviewDocument()
                Dim savedPath = SaveFinalDisketteDocument(
                    finalPreviewData, finalPreviewNumbers,
                    Report5OutputEnvironment.RuntimeDirectory, document,
                    save.FileName, finalDir)
                UseWaitCursor = previousUseWaitCursor
                [Cursor] = previousCursor
                ReportViewer1.Cursor = viewerPreviousCursor
                ' The message text depends on whether the document carries ZUGFeRD data.
                CorrectionDialogMessages.Show(Me, DocumentOutputChoice.PdfFormatMessage(
                    document.IsZugferd) & Environment.NewLine & savedPath,
                    "Schlussrechnungs-PDF",
                    MessageBoxButtons.OK, MessageBoxIcon.None,
                    MessageBoxDefaultButton.Button1)
            End Using
        Catch exception As Exception
            CorrectionDialogMessages.Show(Me, "Schlussrechnungs-PDF angehalten (" & exception.GetType().Name &
                            "). Bitte Vorschau, Dateiname und Arbeitsordner pruefen. ",
                            "Schlussrechnungs-PDF",
                            MessageBoxButtons.OK, MessageBoxIcon.None,
                        MessageBoxDefaultButton.Button1)
        Finally
            UseWaitCursor = previousUseWaitCursor
            [Cursor] = previousCursor
            ReportViewer1.Cursor = viewerPreviousCursor
            ' Releasing the flag in Finally lets the next export be queued whether the save
            ' succeeded, failed or was cancelled.
            Interlocked.Exchange(invoiceViewerExportPending, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the cached final document and prepares it on first use. Each call repeats the
    ''' context check, checks the document again and re-hashes the source PDF, so the cache cannot
    ''' hide a changed file.
    ''' </summary>
    Private Function GetFinalPreviewDocument() As Report5InvoiceStorageDocument
        RequireFinalPreviewContext()
        If finalPreviewDocument Is Nothing Then
            ' The source PDF is read from finalPreviewPdfPath below, so that field must name the
            ' file once the document exists.
            finalPreviewDocument = DocumentOutputChoice.PrepareFinalTransport(
                finalPreviewData, finalPreviewNumbers,
                Report5OutputEnvironment.RuntimeDirectory,
                Path.Combine(Report5OutputEnvironment.DataDirectory, "Schlussrechnungen"),
                finalPreviewPdfPath)
        End If
        DocumentOutputChoice.RequireFinalDocument(finalPreviewData, finalPreviewNumbers,
            Report5OutputEnvironment.RuntimeDirectory, finalPreviewDocument)
        Using sha = SHA256.Create(), stream = File.OpenRead(finalPreviewPdfPath)
            ' BitConverter gives uppercase pairs with dashes, for example "AB-01" for the bytes
            ' 0xAB, 0x01. Removing the dashes and lowering gives "ab01", so the stored Sha256 must
            ' be lowercase hex digits to match.
            Dim sourceSha256 = BitConverter.ToString(sha.ComputeHash(stream)).Replace("-", "").
                ToLowerInvariant()
            If sourceSha256 <> finalPreviewDocument.Sha256 Then
                Throw New InvalidOperationException(
                    "Validierte Quelldatei wurde veraendert. Vorschau bitte neu oeffnen.")
            End If
        End Using
        Return finalPreviewDocument
    End Function

End Class
