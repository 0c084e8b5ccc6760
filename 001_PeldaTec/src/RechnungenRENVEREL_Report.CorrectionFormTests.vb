' Builds and saves correction invoices from the report form. It can show a general or full
' correction preview with its export buttons, save that correction's PDF to the working or
' accounting folder, create full or partial correction records from a guarded toolbar button, and
' read-check the current invoice. Each flow first compares the live connection (a settings string
' with login values substituted) and the open invoice against fixed expectations, and throws or
' returns before doing work if they differ. Form fields such as report5,
' numberedCorrectionProcessor, the busy flags and the copied snapshots carry state from each
' Initialize method to its matching click or save handler, so initialization must come first.
Imports Telerik.ReportViewer.WinForms
Imports Telerik.Reporting
Imports System.Data.Common
Imports System.Globalization
Imports System.IO
Imports Devart.Data.MySql

Partial Public Class RechnungenRENVEREL_Report
    Inherits Telerik.WinControls.UI.RadForm


    ''' <summary>
    ''' Reads the original invoice, maps it to a snapshot and derives the correction snapshot from
    ''' it. It then wires a validating processor, the report and the viewer. The fields set below
    ''' (test flags, invoice number, contact id, issue date, report) are what
    ''' PrepareNumberedCorrectionStorage and SaveNumberedCorrectionTest later depend on.
    ''' </summary>
    Private Sub InitializeGeneralPartialCorrectionOutput(data As RenverelInvoiceData, factory As Func(Of DbConnection), host As String, database As String, port As Integer, Optional fullCorrection As Boolean = False)
        ResetCorrectionFormState()
        ' Comes before any database read, so the host/database/port check governs every read and
        ' file step below.
        Report5OutputEnvironment.RequireAllowed(host, database, port, True)
        ' The original's number is derived from the correction data together with fullCorrection,
        ' and its rows are then read with the caller's connection factory and database.
        Dim originalNumber As Long = GeneralPartialCorrectionOutput.OriginalNumber(data, fullCorrection)
        Dim originalData As RenverelInvoiceData = New RenverelInvoiceDataReader().Read(factory, database, originalNumber)
        Dim original As InvoiceSnapshot = New RenverelInvoiceMapper().Create(originalData, ReadInvoiceTestMapping(originalData))
        Dim correction As InvoiceSnapshot = GeneralPartialCorrectionOutput.CreateSnapshot(data, originalData, original, fullCorrection)
        Dim toolDirectory As String = Path.Combine(ReadTestDataDirectory, "Werkzeuge")
        ' The validator runs a Java runtime and a CLI jar from the "Werkzeuge" folder under the
        ' test data directory.
        Dim validator As New MustangInvoiceValidator(Path.Combine(toolDirectory, "java17", "jre", "bin", "java.exe"), Path.Combine(toolDirectory, "Mustang-CLI-2.26.0.jar"))
        ' Output goes to a per-correction folder: DataDirectory\Korrekturen\<number> for a full
        ' correction, DataDirectory\Teilkorrekturen\<number> for a partial one.
        numberedCorrectionProcessor = New RenverelNumberedCorrectionTest(correction, Path.Combine(ReadTestDataDirectory, "wellaria-license.txt"), Path.Combine(Report5OutputEnvironment.DataDirectory, If(fullCorrection, "Korrekturen", "Teilkorrekturen"), correction.Number), validator)
        report5 = New Report5(correction, data)
        report5.ApplyInvoicePaper(DocumentOutputChoice.UseInvoiceLetterhead)
        ' Invariant culture keeps the dd.MM.yyyy dots regardless of the user's locale; the same
        ' name pattern, plus ".pdf", is rebuilt in PrepareNumberedCorrectionStorage.
        report5.Name = "Korrekturrechnung_" & correction.Number & "_vom_" & correction.IssueDate.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture)
        PrepareReport5InvoiceExport(numberedCorrectionProcessor)
        numberedCorrectionTest = True
        numberedCorrectionGeneral = True
        numberedCorrectionGeneralFull = fullCorrection
        numberedCorrectionInvoiceNumber = correction.Number
        normalInvoicePdfOnly = True
        ' The buyer id must parse as a whole number, or Long.Parse throws; 10000 is subtracted
        ' from it, so a buyer id of "10652" gives contact id 652.
        normalInvoiceContactId = Long.Parse(correction.Buyer.Id, CultureInfo.InvariantCulture) - 10000L
        normalInvoiceIssueDate = correction.IssueDate
        numberedCorrectionGeneralContactId = normalInvoiceContactId
        numberedCorrectionGeneralReport = report5
        ' The viewer shows this in-memory report instance directly, so later rendering in
        ' PrepareNumberedCorrectionStorage works on the same object.
        ReportViewer1.ReportSource = New InstanceReportSource() With {.ReportDocument = report5}
        ReportViewer1.ShowExportButton = True
        ReportViewer1.ShowPrintButton = True
        ReportViewer1.RefreshReport()
        Me.Text = "Report5 - " & If(fullCorrection, "Vollkorrektur ", "Teilkorrektur ") & correction.Number
        RadButton1.Text = "    PDF speichern"
        RadButton1.Enabled = True
        RadButton2.Text = "    FiBu speichern"
        RadButton2.Enabled = True
        Button1.Text = "    Mailversand"
        Button1.Enabled = True
        RadButton3.Visible = False
    End Sub

    ''' <summary>
    ''' Checks the correction context, captures the invoice number, renders the PDF, then checks
    ''' again with that captured number. A context that changed while rendering is caught before
    ''' storage is prepared. The returned document carries the number, the contact id and issue date
    ''' set at initialization, and a file name matching the report name.
    ''' </summary>
    Private Function PrepareNumberedCorrectionStorage() As Report5InvoiceStorageDocument
        RequireNumberedCorrectionContext(Nothing)
        Dim invoiceNumber As String = numberedCorrectionInvoiceNumber
        Dim pdf As Byte() = RenderPdfDocument(report5)
        RequireNumberedCorrectionContext(invoiceNumber)
        Return invoiceExport.PrepareStorage(invoiceNumber, pdf, normalInvoiceContactId, normalInvoiceIssueDate, "Korrekturrechnung_" & invoiceNumber & "_vom_" & normalInvoiceIssueDate.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture) & ".pdf")
    End Function

    ''' <summary>
    ''' For the PDF case the file kept is the one the processor already checked. For accounting, a
    ''' new copy of the rendered PDF is written under the accounting root. Every failure ends in a
    ''' message dialog rather than escaping to the caller.
    ''' </summary>
    Private Function SaveNumberedCorrectionTest(forAccounting As Boolean) As Boolean
        Dim previousCursor As Cursor = Me.Cursor
        Dim previousWaitCursor As Boolean = Me.UseWaitCursor
        Try
            ' The transport check applies only to the accounting path and runs before the wait
            ' cursor is shown.
            If forAccounting Then RequireNumberedCorrectionTransportContext(Nothing)
            Me.Cursor = Cursors.WaitCursor
            Me.UseWaitCursor = True
            Dim storage As Report5InvoiceStorageDocument = PrepareNumberedCorrectionStorage()
            Dim outputPath As String = numberedCorrectionProcessor.LastOutputPath
            ' Precondition: the processor must already have produced and checked a file; if not,
            ' this throw lands in the catch below and nothing is written.
            If String.IsNullOrWhiteSpace(outputPath) OrElse Not File.Exists(outputPath) Then Throw New InvalidOperationException("Keine gepruefte Korrekturdatei vorhanden.")
            If forAccounting Then
                Dim accountingRoot As String = CorrectionAccountingTestRoot()
                ' The accounting path is planned from the root and the current time; the directory
                ' is created before SaveNewPdf, and the context is checked once more right before
                ' writing.
                outputPath = storage.PlanAccountingPath(accountingRoot, DateTime.Now)
                Directory.CreateDirectory(Path.GetDirectoryName(outputPath))
                RequireNumberedCorrectionContext(storage.InvoiceNumber)
                storage.SaveNewPdf(outputPath)
            End If
            ' Restoring the cursor before the dialog keeps the message from showing under a wait
            ' cursor; the Finally block restores it again for the error path.
            Me.Cursor = previousCursor
            Me.UseWaitCursor = previousWaitCursor
            CorrectionDialogMessages.Show(Me, "Korrekturrechnung " & storage.InvoiceNumber & If(forAccounting, " wurde im FiBu-Arbeitsordner gespeichert.", " wurde im PDF-Arbeitsordner gespeichert.") & " XML und PDF/A-3 wurden geprueft." & Environment.NewLine & outputPath, "Korrektur", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            ' Only the exception type name is shown, not its message.
            CorrectionDialogMessages.Show(Me, "Korrektur angehalten (" & ex.GetType().Name & "). Bitte Datenbankverbindung, Dateinamen und Korrektur-Arbeitsordner pruefen. Vorhandene Dateien werden nicht ueberschrieben.", "Korrektur", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
        Finally
            Me.Cursor = previousCursor
            Me.UseWaitCursor = previousWaitCursor
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Host and database compare case-insensitively and the port exactly against
    ''' Report5OutputEnvironment. Then a test case must exist for the original's number and must
    ''' accept the whole snapshot; a null original returns False.
    ''' </summary>
    Private Shared Function FullCancellationFormTestAllowed(host As String, database As String, port As Integer, original As InvoiceSnapshot) As Boolean
        If Not String.Equals(host, Report5OutputEnvironment.Server, StringComparison.OrdinalIgnoreCase) OrElse Not String.Equals(database, Report5OutputEnvironment.Database, StringComparison.OrdinalIgnoreCase) OrElse port <> Report5OutputEnvironment.Port Then
            Return False
        End If
        Dim testCase As RenverelCorrectionTestCase = If(original Is Nothing, Nothing, RenverelCorrectionTestCase.ForOriginal(original.Number))
        Return testCase IsNot Nothing AndAlso testCase.MatchesOriginal(original)
    End Function

    ''' <summary>
    ''' The placeholder tokens in the settings string are replaced with the server, database, port
    ''' and PWRenverelMgtuser values from LoginForm1 before parsing.
    ''' </summary>
    Private Shared Function CancellationTestConnection() As MySqlConnectionStringBuilder
        Dim connectionString As String = My.Settings.PELDATECConnectionString1
        connectionString = connectionString.Replace("XXX", My.Forms.LoginForm1.Servername).Replace("YYY", My.Forms.LoginForm1.DBPeldaTecName).Replace("ZZZ", My.Forms.LoginForm1.Port).Replace("PPP", My.Forms.LoginForm1.PWRenverelMgtuser)
        Return New MySqlConnectionStringBuilder(connectionString)
    End Function

    ''' <summary>
    ''' When the check fails the method returns silently, so no toolbar button is installed and
    ''' RunFullCancellationFormTest can never be reached for this invoice.
    ''' </summary>
    Private Sub InitializeFullCancellationFormTest(original As InvoiceSnapshot)
        ResetCorrectionFormState()
        Dim builder As MySqlConnectionStringBuilder = CancellationTestConnection()
        If Not FullCancellationFormTestAllowed(builder.Host, builder.Database, builder.Port, original) Then Return
        ' The form keeps its own DeepCopy of the snapshot, and the click handler passes a further
        ' copy to the record creator.
        cancellationOriginalSnapshot = original.DeepCopy()
        CorrectionToolbarButton.Install(ReportViewer1, New EventHandler(AddressOf RunFullCancellationFormTest))
    End Sub

    ''' <summary>
    ''' Guarded against re-entry by cancellationTestBusy and a disabled toolbar item. It
    ''' re-validates everything checked at install time, asks for confirmation with No as the
    ''' default, and creates or fetches the correction records over a fresh non-pooled connection.
    ''' The preview stays on the original afterwards.
    ''' </summary>
    Private Sub RunFullCancellationFormTest(sender As Object, e As EventArgs)
        If cancellationTestBusy Then Return
        Dim toolbarItem As ToolStripItem = TryCast(sender, ToolStripItem)
        Dim previousCursor As Cursor = Me.Cursor
        Dim previousWaitCursor As Boolean = Me.UseWaitCursor
        cancellationTestBusy = True
        If toolbarItem IsNot Nothing Then toolbarItem.Enabled = False
        Try
            ' Rejects the form in numbered-correction mode and any snapshot that is itself a
            ' correction, whether by its flag, an original invoice number or an original invoice
            ' date.
            If numberedCorrectionTest OrElse cancellationOriginalSnapshot Is Nothing OrElse cancellationOriginalSnapshot.IsCorrectionInvoice OrElse Not String.IsNullOrWhiteSpace(cancellationOriginalSnapshot.OriginalInvoiceNumber) OrElse cancellationOriginalSnapshot.OriginalInvoiceDate.HasValue Then
                Throw New InvalidOperationException("Zu einer Korrekturrechnung kann keine weitere Korrekturrechnung angelegt werden.")
            End If
            Dim builder As MySqlConnectionStringBuilder = CancellationTestConnection()
            ' Re-checks what may have changed since the button was installed: the connection
            ' target, the license name, the paper choice, and the current invoice number. For
            ' example AktReNr 123 becomes "R123" and must equal the snapshot's number.
            If Not FullCancellationFormTestAllowed(builder.Host, builder.Database, builder.Port, cancellationOriginalSnapshot) OrElse My.Forms.MainForm1.Lizname <> "RENVEREL" OrElse Not DocumentOutputChoice.IsInvoicePaperSelected() OrElse "R" & Convert.ToString(My.Forms.MainForm1.AktReNr, CultureInfo.InvariantCulture).Trim() <> cancellationOriginalSnapshot.Number OrElse report5 Is Nothing Then
                Throw New InvalidOperationException("Der freigegebene Originalbeleg oder die Datenbankverbindung hat sich geaendert.")
            End If
            Dim testCase As RenverelCorrectionTestCase = RenverelCorrectionTestCase.ForOriginal(cancellationOriginalSnapshot.Number)
            Dim answer As DialogResult = CorrectionDialogMessages.Show(Me, "Soll zur Rechnung " & testCase.OriginalId & " vom " & testCase.OriginalDate.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture) & " wirklich eine vollstaendige Korrekturrechnung angelegt werden?" & Environment.NewLine & Environment.NewLine & "Korrekturbetrag: -654,00 EUR (netto -549,58 EUR, Steuer -104,42 EUR)." & Environment.NewLine & "Das Original bleibt unveraendert. Der Originalbezug wird als eigene erste Textposition angelegt." & Environment.NewLine & "Eine bereits vorhandene Vollkorrektur wird nur angezeigt; es wird kein zweiter Beleg angelegt." & Environment.NewLine & Environment.NewLine & "Nur Datenbank; kein Versand.", "Korrekturrechnung wirklich anlegen?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If answer <> DialogResult.Yes Then Return
            Me.UseWaitCursor = True
            Me.Cursor = Cursors.WaitCursor
            ' With pooling off, End Using really closes the physical connection instead of
            ' returning it to a pool.
            builder.Pooling = False
            Dim result As CorrectionRecordCreationResult
            Using connection As New MySqlConnection(builder.ConnectionString)
                connection.Open()
                ' Creation records go under
                ' DataDirectory\Korrekturen\<OriginalId>\Datensatzanlage; result.Created tells a
                ' new correction apart from an existing one that was only fetched.
                result = New CorrectionRecordCreator().CreateOrGet(connection, cancellationOriginalSnapshot.DeepCopy(), DateTime.Today, Path.Combine(Report5OutputEnvironment.DataDirectory, "Korrekturen", testCase.OriginalId, "Datensatzanlage"))
            End Using
            Me.Cursor = previousCursor
            Me.UseWaitCursor = previousWaitCursor
            Dim prefix As String = If(result.Created, "Die Korrekturrechnung wurde angelegt: R", "Die vollstaendige Korrekturrechnung ist bereits vorhanden: R")
            CorrectionDialogMessages.Show(Me, prefix & result.InvoiceNumber.ToString(CultureInfo.InvariantCulture) & Environment.NewLine & "Original: " & testCase.OriginalId & "; eigene erste Textzeile mit Originalbezug; " & result.RowCount.ToString(CultureInfo.InvariantCulture) & " Datensaetze." & Environment.NewLine & Environment.NewLine & "Bitte die Rechnungsliste aktualisieren und den Korrekturbeleg neu oeffnen. Die Vorschau bleibt beim Original. PDF/FiBu nur im Arbeitsordner; Testmail nur an die eigene Adresse; kein automatischer Versand.", "Korrekturrechnung", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            CorrectionDialogMessages.Show(Me, "Der Korrektur wurde angehalten (" & ex.GetType().Name & ")." & Environment.NewLine & "Bitte Datenbankverbindung, Betriebsdateien und den Korrektur-Arbeitsordner pruefen. Die Originalrechnung wird nicht veraendert.", "Korrektur", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        Finally
            Me.Cursor = previousCursor
            Me.UseWaitCursor = previousWaitCursor
            ' Runs on every exit, including the early Return after a No answer, so the busy flag
            ' and toolbar item never stay locked.
            cancellationTestBusy = False
            If toolbarItem IsNot Nothing Then toolbarItem.Enabled = True
        End Try
    End Sub

    Private Sub ResetPartialCorrectionFormTest()
        ResetPartialCorrectionSelection()
        partialCorrectionOriginal = Nothing
        partialCorrectionData = Nothing
        partialCorrectionReport = Nothing
    End Sub

    ''' <summary>
    ''' Accepts only one exact invoice on the configured connection. It needs four
    ''' positive-quantity, positive-price lines at 19% tax, with net 409, tax 77.71 and gross 486.71
    ''' (409 × 0.19 = 77.71). Exactly one line must be at source position 40000, with quantity 1,
    ''' price 60 and unit C62, giving the 60 × 0.19 = 11.40 tax shown in the confirmation text.
    ''' </summary>
    Private Shared Function PartialCorrectionFormTestAllowed(host As String, database As String, port As Integer, original As InvoiceSnapshot) As Boolean
        If Not String.Equals(host, Report5OutputEnvironment.Server, StringComparison.OrdinalIgnoreCase) OrElse Not String.Equals(database, Report5OutputEnvironment.Database, StringComparison.OrdinalIgnoreCase) OrElse port <> Report5OutputEnvironment.Port Then
            Return False
        End If
        ' A Nothing line makes the Not(...) part True, so OrElse short-circuits before TaxRate is
        ' read on it.
        If original Is Nothing OrElse original.Number <> "R26090828" OrElse original.IssueDate.Date <> New Date(2026, 9, 1) OrElse original.IsCorrectionInvoice OrElse Not String.IsNullOrWhiteSpace(original.OriginalInvoiceNumber) OrElse original.OriginalInvoiceDate.HasValue OrElse original.Buyer Is Nothing OrElse original.Buyer.Id <> "10652" OrElse original.Lines.Count <> 4 OrElse original.Lines.Any(Function(line) Not (line IsNot Nothing AndAlso line.Quantity > 0D AndAlso line.UnitPrice > 0D) OrElse line.TaxRate <> 19D) OrElse original.Net <> 409D OrElse original.Tax <> 77.71D OrElse original.Gross <> 486.71D Then
            Return False
        End If
        Dim lines As InvoiceLine() = original.Lines.Where(Function(line) line.SourcePosition = 40000).ToArray()
        Return lines.Length = 1 AndAlso lines(0).Quantity = 1D AndAlso lines(0).UnitPrice = 60D AndAlso lines(0).UnitCode = "C62"
    End Function

    ''' <summary>
    ''' A non-null partialCorrectionOriginal marks an earlier installation, so that button is
    ''' removed before reset. A mismatched snapshot returns silently, but matching snapshot data
    ''' with wrong or missing rows throws.
    ''' </summary>
    Private Sub InitializePartialCorrectionFormTest(original As InvoiceSnapshot, data As RenverelInvoiceData)
        If partialCorrectionOriginal IsNot Nothing Then CorrectionToolbarButton.Remove(ReportViewer1)
        ResetPartialCorrectionFormTest()
        Dim builder As MySqlConnectionStringBuilder = CancellationTestConnection()
        If Not PartialCorrectionFormTestAllowed(builder.Host, builder.Database, builder.Port, original) Then Return
        If data Is Nothing OrElse data.Rows Is Nothing OrElse data.InvoiceNumber <> 26090828L OrElse data.Rows.Rows.Count <> 6 Then
            Throw New InvalidOperationException("Teilkorrektur-Originaldaten fehlen.")
        End If
        RenverelReport5DataSource.Create(original, data)
        partialCorrectionOriginal = original.DeepCopy()
        ' The row, buyer and address tables are copied, so later changes to the caller's data do
        ' not reach the stored test data.
        partialCorrectionData = New RenverelInvoiceData() With {
            .InvoiceNumber = data.InvoiceNumber,
            .Rows = data.Rows.Copy(),
            .Buyers = If(data.Buyers Is Nothing, Nothing, data.Buyers.Copy()),
            .AdditionalAddresses = If(data.AdditionalAddresses Is Nothing, Nothing, data.AdditionalAddresses.Copy())
        }
        ' The current report instance is remembered so RequirePartialCorrectionFormTestContext can
        ' detect that the preview was replaced.
        partialCorrectionReport = report5
        Dim toolbarButton As ToolStripButton = CorrectionToolbarButton.Install(ReportViewer1, New EventHandler(AddressOf RunPartialCorrectionFormTest))
        toolbarButton.ToolTipText = "Teilkorrektur zu R26090828 anlegen (Testdatenbank)"
        toolbarButton.AccessibleName = "Teilkorrektur anlegen"
    End Sub

    ''' <summary>
    ''' Throws unless the exact original is still loaded in normal-invoice ZUGFeRD mode with only
    ''' invoice printing enabled. The connection target must be unchanged and report5 must be the
    ''' same instance captured at initialization.
    ''' </summary>
    Private Sub RequirePartialCorrectionFormTestContext()
        Dim builder As MySqlConnectionStringBuilder = CancellationTestConnection()
        If Not PartialCorrectionFormTestAllowed(builder.Host, builder.Database, builder.Port, partialCorrectionOriginal) OrElse numberedCorrectionTest OrElse Not normalInvoiceTest OrElse Not normalInvoiceZugferdEnabled OrElse My.Forms.MainForm1.Lizname <> "RENVEREL" OrElse Not My.Forms.MainForm1.RPrint OrElse My.Forms.MainForm1.LPrint OrElse My.Forms.MainForm1.RPrint_Blanko OrElse My.Forms.MainForm1.LPrint_Blanko OrElse Convert.ToString(My.Forms.MainForm1.AktReNr, CultureInfo.InvariantCulture).Trim() <> "26090828" OrElse report5 Is Nothing OrElse report5 IsNot partialCorrectionReport OrElse partialCorrectionData Is Nothing Then
            Throw New InvalidOperationException("Teilkorrektur-Test nur beim unveraenderten Original R26090828 in der Testdatenbank.")
        End If
    End Sub

    ''' <summary>
    ''' Checks the context before asking and again after the user confirms, because the form state
    ''' can change while the dialog is open. The environment check and a fresh non-pooled connection
    ''' come right before the records are created.
    ''' </summary>
    Private Sub RunPartialCorrectionFormTest(sender As Object, e As EventArgs)
        If partialCorrectionBusy Then Return
        Dim toolbarItem As ToolStripItem = TryCast(sender, ToolStripItem)
        Dim previousCursor As Cursor = Me.Cursor
        Dim previousWaitCursor As Boolean = Me.UseWaitCursor
        partialCorrectionBusy = True
        If toolbarItem IsNot Nothing Then toolbarItem.Enabled = False
        Try
            RequirePartialCorrectionFormTestContext()
            If CorrectionDialogMessages.Show(Me, "Soll zur Rechnung R26090828 vom 01.09.2026 wirklich eine Teilkorrektur mit eigener Nummer angelegt werden?" & Environment.NewLine & Environment.NewLine & "Originalposition 40000: Mtl. Gebuehr Datenuebertragung" & Environment.NewLine & "Netto -60,00 EUR; Steuer -11,40 EUR; Brutto -71,40 EUR." & Environment.NewLine & Environment.NewLine & "Vorgesehene Korrekturrechnung: R26110883; Vergabe erst bei der Anlage." & Environment.NewLine & "Vier Datensaetze mit eigener erster Textzeile zum Original. Eine bereits vorhandene passende Teilkorrektur wird nur gemeldet; es entsteht kein zweiter Beleg." & Environment.NewLine & Environment.NewLine & "Nur Testdatenbank. Das Original bleibt unveraendert. Keine automatische PDF-Ausgabe und kein Versand.", "Teilkorrektur wirklich anlegen?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then
                Return
            End If
            Me.Cursor = Cursors.WaitCursor
            Me.UseWaitCursor = True
            RequirePartialCorrectionFormTestContext()
            Dim builder As MySqlConnectionStringBuilder = CancellationTestConnection()
            ' Added to the context check so that record creation also passes the
            ' output-environment rule used by the correction preview.
            Report5OutputEnvironment.RequireAllowed(builder.Host, builder.Database, builder.Port, True)
            builder.Pooling = False
            Dim result As CorrectionRecordCreationResult
            Using connection As New MySqlConnection(builder.ConnectionString)
                connection.Open()
                ' Creation records go under
                ' DataDirectory\Teilkorrekturen\R26090828\Datensatzanlage; the creator receives a
                ' copy, never the stored snapshot itself.
                result = New PartialCorrectionRecordCreator().CreateOrGet(connection, partialCorrectionOriginal.DeepCopy(), DateTime.Today, Path.Combine(Report5OutputEnvironment.DataDirectory, "Teilkorrekturen", "R26090828", "Datensatzanlage"))
            End Using
            Me.Cursor = previousCursor
            Me.UseWaitCursor = previousWaitCursor
            Dim prefix As String = If(result.Created, "Die Teilkorrektur wurde angelegt: R", "Die passende Teilkorrektur ist bereits vorhanden: R")
            CorrectionDialogMessages.Show(Me, prefix & result.InvoiceNumber.ToString(CultureInfo.InvariantCulture) & Environment.NewLine & "Original: R26090828 vom 01.09.2026; Position 40000; " & result.RowCount.ToString(CultureInfo.InvariantCulture) & " Datensaetze." & Environment.NewLine & "Netto -60,00 EUR; Steuer -11,40 EUR; Brutto -71,40 EUR." & Environment.NewLine & Environment.NewLine & "Bitte die Rechnungsliste aktualisieren und R26110883 neu oeffnen. Danach PDF-Test speichern verwenden. Die aktuelle Vorschau bleibt beim Original. FiBu nur im Teilkorrektur-Testordner; Testmail ausschliesslich an die eigene Testadresse.", "Teilkorrektur", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            CorrectionDialogMessages.Show(Me, "Teilkorrektur angehalten (" & ex.GetType().Name & "). Bitte Originalbeleg, Nummernstand, vorhandene Korrekturen, Testverbindung und Testordner pruefen. Die Originalrechnung bleibt unveraendert; es erfolgt kein automatischer Wiederholungsversuch.", "Teilkorrektur-Test", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        Finally
            Me.Cursor = previousCursor
            Me.UseWaitCursor = previousWaitCursor
            ' Clears the busy flag and re-enables the toolbar item on every exit, including a No
            ' answer or a failed context check.
            partialCorrectionBusy = False
            If toolbarItem IsNot Nothing Then toolbarItem.Enabled = True
        End Try
    End Sub

    Private Sub InitializeInvoiceReadTest()
    End Sub

    ''' <summary>
    ''' Reads the current invoice from the configured read-test database and opens the data review
    ''' for it. Wrong form state throws into the general catch. An unparsable or non-positive
    ''' invoice number, or a connection not matching ReadTestServer/ReadTestDatabase/ReadTestPort,
    ''' shows a message and returns.
    ''' </summary>
    Private Sub ShowInvoiceReadTest(sender As Object, e As EventArgs)
        Try
            If report5 Is Nothing OrElse My.Forms.MainForm1.Lizname <> "RENVEREL" OrElse Not My.Forms.MainForm1.RPrint OrElse My.Forms.MainForm1.LPrint OrElse My.Forms.MainForm1.RPrint_Blanko OrElse My.Forms.MainForm1.LPrint_Blanko Then
                Throw New InvalidOperationException("Bitte eine vollständige RENVEREL-Rechnung öffnen.")
            End If
            Dim invoiceNumber As Long
            If Not Long.TryParse(Convert.ToString(My.Forms.MainForm1.AktReNr, CultureInfo.InvariantCulture), invoiceNumber) OrElse invoiceNumber <= 0L Then
                MessageBox.Show(Me, "Bitte eine gueltige Rechnungsnummer auswaehlen.", "Daten prüfen")
                Return
            End If
            Dim connectionString As String = My.Settings.PELDATECConnectionString1
            connectionString = connectionString.Replace("XXX", My.Forms.LoginForm1.Servername).Replace("YYY", My.Forms.LoginForm1.DBPeldaTecName).Replace("ZZZ", My.Forms.LoginForm1.Port).Replace("PPP", My.Forms.LoginForm1.PWRenverelMgtuser)
            Dim builder As New MySqlConnectionStringBuilder(connectionString)
            ' Empty read-test server or database settings stop the check, so an unset target never
            ' matches any connection.
            If ReadTestServer = "" OrElse ReadTestDatabase = "" OrElse Not String.Equals(builder.Host, ReadTestServer, StringComparison.OrdinalIgnoreCase) OrElse Not String.Equals(builder.Database, ReadTestDatabase, StringComparison.OrdinalIgnoreCase) OrElse builder.Port <> ReadTestPort Then
                MessageBox.Show(Me, "Die aktuelle Verbindung entspricht nicht dem festgelegten Testziel." & Environment.NewLine & "Aktuell: " & builder.Host & ":" & builder.Port.ToString(CultureInfo.InvariantCulture) & " / " & builder.Database, "Datenprüfung angehalten")
                Return
            End If
            builder.Pooling = False
            Me.Cursor = Cursors.WaitCursor
            ' Each call of the factory creates a new connection from the non-pooled builder; when
            ' it is opened and closed is left to the reader.
            Dim factory As Func(Of DbConnection) = Function() New MySqlConnection(builder.ConnectionString)
            Dim data As RenverelInvoiceData = New RenverelInvoiceDataReader().Read(factory, ReadTestDatabase, invoiceNumber)
            ' The cursor is reset before the review opens so it does not show as busy; Finally
            ' resets it again for the error paths.
            Me.Cursor = Cursors.Default
            ShowInvoiceDataReview(data, builder.Host, builder.Database, True)
        Catch ex As DbException
            ' Database failures are reported with their type and ErrorCode; any other exception
            ' falls to the general handler below.
            MessageBox.Show(Me, "Der Datenbank-Lesetest ist fehlgeschlagen." & Environment.NewLine & "Fehlertyp: " & ex.GetType().Name & "; Fehlercode: " & ex.ErrorCode.ToString(CultureInfo.InvariantCulture), "Datenprüfung")
        Catch ex As Exception
            MessageBox.Show(Me, "Die Datenprüfung wurde angehalten. Fehlertyp: " & ex.GetType().Name & Environment.NewLine & "Bitte die Ursache im Debugger prüfen.", "Datenprüfung")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
