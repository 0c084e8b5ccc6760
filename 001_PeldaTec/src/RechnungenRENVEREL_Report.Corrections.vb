' Adds three correction workflows to the invoice report form. Each is guarded by a busy flag, a
' wait cursor and context checks that are repeated after every modal prompt. The down-payment run
' builds a made-up down-payment invoice from literal values and writes a validated PDF to a
' working folder, without touching the open invoice. For a loaded original,
' InitializePartialCorrectionSelection stores copies of the snapshot, the row data and the report,
' then installs a toolbar button; RunPartialCorrectionSelection lets the user choose a partial or
' full correction and creates the records on an unpooled connection.
' InitializeNumberedCorrectionTest loads an existing numbered correction into the viewer and sets
' the shared fields that RequireNumberedCorrectionContext compares before output, while
' ResetCorrectionFormState clears them.
Partial Public Class RechnungenRENVEREL_Report
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub RunAdvanceFormTest(ByVal sender As Object, ByVal e As EventArgs)
        ' The flag blocks re-entry, such as a second click while a modal prompt is pumping
        ' messages. It is cleared only in the Finally block, so every exit path releases it.
        If advanceTestBusy Then
            Return
        End If

        advanceTestBusy = True
        ' sender may be Nothing or a control that is not a toolbar item; then no item is disabled
        ' or re-enabled.
        Dim toolItem As ToolStripItem = TryCast(sender, ToolStripItem)
        ' The cursor values are saved before any change, so the Finally block puts back exactly
        ' what was there instead of a fixed default.
        Dim originalCursor As Cursor = Me.Cursor
        Dim originalWaitCursor As Boolean = Me.UseWaitCursor
        If toolItem IsNot Nothing Then
            toolItem.Enabled = False
        End If

        Try
            ' The context is checked before the prompt and again after it, so a change of context
            ' while the question was open stops the run before any file is written.
            RequireAdvanceFormTestContext()
            Dim message As String =
                "Die erfundene Anzahlungsrechnung TEST-ANZAHLUNG-001 fuer Muster Handel GmbH (TEST) erstellen?" & Environment.NewLine &
                Environment.NewLine &
                "300,00 EUR netto + 57,00 EUR Umsatzsteuer = 357,00 EUR brutto." & Environment.NewLine &
                "Auftrag TEST-AUFTRAG-001; kein festgelegter Leistungstermin und kein Zahlungseingang." & Environment.NewLine &
                Environment.NewLine &
                "Die geoeffnete Rechnung und deren Kunde werden nicht verwendet oder geaendert. Es werden keine Datensaetze und keine echte Rechnungsnummer angelegt." & Environment.NewLine &
                "Nur eine gepruefte PDF im Anzahlungs-Arbeitsordner; keine FiBu-Ablage und kein Mailversand."
            If CorrectionDialogMessages.Show(Me, message, "Anzahlung – erfundener Beleg",
                MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then
                Return
            End If
            RequireAdvanceFormTestContext()

            Me.UseWaitCursor = True
            Me.Cursor = Cursors.WaitCursor
            ' The preparation is built only from literal arguments; nothing from the invoice or
            ' customer open in the form is read here.
            Dim preparation As AdvanceInvoicePreparation = AdvanceInvoicePreparation.CreateTest(
                "TEST-ANZAHLUNG-001", New Date(2026, 11, 20), "TEST-AUFTRAG-001",
                "Anzahlung auf die geplante Servereinrichtung (frei erfundener Testfall).", 300D, Nothing)
            ' The tools are expected under Werkzeuge in the runtime directory: a bundled Java
            ' runtime and the validator jar, both passed to MustangInvoiceValidator by full path.
            Dim runtimeDirectory As String = Report5OutputEnvironment.RuntimeDirectory
            Dim toolsDirectory As String = IO.Path.Combine(runtimeDirectory, "Werkzeuge")
            Dim validator As New MustangInvoiceValidator(
                IO.Path.Combine(toolsDirectory, "java17", "jre", "bin", "java.exe"),
                IO.Path.Combine(toolsDirectory, "Mustang-CLI-2.26.0.jar"))
            ' Output goes to DataDirectory\Anzahlungen\<preparation.Number>, and the returned path
            ' is shown to the user on success.
            Dim pdfPath As String = New Report5AdvancePdfTest().CreateValidatedTestPdf(
                preparation,
                IO.Path.Combine(runtimeDirectory, "wellaria-license.txt"),
                IO.Path.Combine(Report5OutputEnvironment.DataDirectory, "Anzahlungen", preparation.Number),
                validator)
            ' The cursor is restored before the success box so that dialog does not show a wait
            ' cursor; the Finally block repeats the restore for the failure paths.
            Me.Cursor = originalCursor
            Me.UseWaitCursor = originalWaitCursor
            CorrectionDialogMessages.Show(Me,
                "Die Anzahlungs-PDF wurde erstellt. XML und PDF/A-3 wurden geprueft." & Environment.NewLine &
                Environment.NewLine &
                pdfPath & Environment.NewLine &
                Environment.NewLine &
                "Erfundener Testkunde; keine Datensatzanlage. Die geoeffnete Rechnung bleibt unveraendert.",
                "Anzahlung", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Catch ex As InvalidOperationException
            ' Rule violations arrive as InvalidOperationException, and their text is shown as is;
            ' the checks in this class raise them with German user-facing messages.
            CorrectionDialogMessages.Show(Me, ex.Message, "Anzahlung",
                MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            ' Any other exception shows only its type name, never its message, together with a
            ' list of things to check.
            CorrectionDialogMessages.Show(Me, "Der Anzahlungs wurde angehalten (" & ex.GetType().Name & "). Bitte Datenbankverbindung, Lizenz, Pruefwerkzeuge und Arbeitsordner pruefen.", "Anzahlung",
                MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        Finally
            Me.Cursor = originalCursor
            Me.UseWaitCursor = originalWaitCursor
            advanceTestBusy = False
            ' Re-enabling is skipped for an item that has been disposed in the meantime.
            If toolItem IsNot Nothing AndAlso Not toolItem.IsDisposed Then
                toolItem.Enabled = True
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Once these fields are cleared, RequirePartialCorrectionSelectionContext raises an exception
    ''' until a new original is initialized, because it needs the original, the data and the
    ''' matching report.
    ''' </summary>
    Private Sub ResetPartialCorrectionSelection()
        selectionOriginal = Nothing
        selectionReport = Nothing
        selectionData = Nothing
    End Sub

    Private Sub InitializePartialCorrectionSelection(ByVal original As InvoiceSnapshot, ByVal data As RenverelInvoiceData)
        ' The reset comes first, so any early exit below leaves no selection from a previously
        ' opened invoice.
        ResetPartialCorrectionSelection()

        ' The button is offered only when the current connection points at the configured output
        ' server, database and port; host and database compare case-insensitively. Otherwise the
        ' method returns silently and installs no button.
        Dim builder As Devart.Data.MySql.MySqlConnectionStringBuilder = CancellationTestConnection()
        If Not (
            String.Equals(builder.Host, Report5OutputEnvironment.Server, StringComparison.OrdinalIgnoreCase) AndAlso
            String.Equals(builder.Database, Report5OutputEnvironment.Database, StringComparison.OrdinalIgnoreCase) AndAlso
            builder.Port = Report5OutputEnvironment.Port) Then Return

        ' An original that RequireOriginal rejects is not an error here: its
        ' InvalidOperationException is swallowed and no button appears. Other exception types
        ' still propagate.
        Try
            GeneralPartialCorrectionSelection.RequireOriginal(original)
        Catch ex As InvalidOperationException
            Return
        End Try

        ' Missing data or rows, by contrast, throw after the original has already passed the
        ' checks.
        If data Is Nothing OrElse data.Rows Is Nothing Then
            Throw New InvalidOperationException("Die Originaldaten fehlen.")
        End If
        ' The returned object is not kept. An exception thrown while building it leaves the fields
        ' cleared and no button installed.
        RenverelReport5DataSource.Create(original, data)
        ' Copies are stored, so later changes to the caller's snapshot or rows do not alter the
        ' input the correction is built from.
        selectionOriginal = original.DeepCopy()
        selectionData = New RenverelInvoiceData With {
            .InvoiceNumber = data.InvoiceNumber,
            .Rows = data.Rows.Copy()
        }
        ' The report instance is captured so that RequirePartialCorrectionSelectionContext can
        ' detect, by reference, that report5 was replaced by another invoice.
        selectionReport = report5

        ' Removing the button first keeps a repeated initialization from stacking a second
        ' correction button on the viewer toolbar.
        CorrectionToolbarButton.Remove(ReportViewer1)
        Dim btn As ToolStripButton = CorrectionToolbarButton.Install(
            ReportViewer1, AddressOf RunPartialCorrectionSelection)
        btn.ToolTipText = "Korrekturart und Erstattungspositionen auswählen"
        btn.AccessibleName = "Korrektur auswählen"
    End Sub

    Private Sub RequirePartialCorrectionSelectionContext()
        ' The connection is read afresh on each call and passed to RequireAllowed, so a database
        ' switch since initialization is caught here.
        Dim builder As Devart.Data.MySql.MySqlConnectionStringBuilder = CancellationTestConnection()
        Report5OutputEnvironment.RequireAllowed(
            builder.Host, builder.Database, builder.Port, True)
        GeneralPartialCorrectionSelection.RequireOriginal(selectionOriginal)
        ' Partial corrections are refused while a numbered correction is loaded, and require the
        ' normal e-invoice test mode, the RENVEREL licence and invoice paper.
        If numberedCorrectionTest OrElse Not normalInvoiceTest OrElse
            Not normalInvoiceZugferdEnabled OrElse MainForm1.Lizname <> "RENVEREL" OrElse
            Not DocumentOutputChoice.IsInvoicePaperSelected() OrElse
            "R" & Convert.ToString(MainForm1.AktReNr,
                                  System.Globalization.CultureInfo.InvariantCulture).Trim() <>
                selectionOriginal.Number OrElse
            report5 Is Nothing OrElse selectionData Is Nothing OrElse
            Not ReferenceEquals(report5, selectionReport) Then
            ' Every failed condition yields the same request to reopen the original. For example,
            ' AktReNr 4711 gives "R4711", which must equal selectionOriginal.Number, so a
            ' different open invoice fails, as does a replaced report5.
            Throw New InvalidOperationException(
                "Bitte die Originalrechnung in der aktuellen Datenbank erneut öffnen.")
        End If
    End Sub

    Private Sub RunPartialCorrectionSelection(ByVal sender As Object, ByVal e As EventArgs)
        ' This is the same re-entry guard as in the down-payment run but with its own flag, so the
        ' two workflows do not block each other.
        If selectionBusy Then Return
        selectionBusy = True
        Dim originalCursor As Cursor = Me.Cursor
        Dim originalWaitCursor As Boolean = Me.UseWaitCursor
        Dim toolItem As ToolStripItem = TryCast(sender, ToolStripItem)
        If toolItem IsNot Nothing Then
            toolItem.Enabled = False
        End If

        Try
            RequirePartialCorrectionSelectionContext()

            Dim builder As Devart.Data.MySql.MySqlConnectionStringBuilder =
                CancellationTestConnection()

            ' The Using block disposes the dialog after both the partial path and the
            ' full-correction branch have finished, including when they throw.
            Using dialog As New PartialCorrectionSelectionDialog(
                selectionOriginal, True)
                ' Cancel or close ends the run with nothing changed. The context is checked again
                ' because the dialog may have been open for any length of time.
                If dialog.ShowDialog(Me) <> DialogResult.OK Then Return
                RequirePartialCorrectionSelectionContext()

                ' The full branch runs inside this method's Try block, so its exceptions reach the
                ' Catch blocks here and the Finally block resets the busy flag, the cursor and the
                ' toolbar item.
                If dialog.FullCorrectionRequested Then
                    RunGeneralFullCorrection()
                    Return
                End If

                Dim selected As InvoiceSnapshot = dialog.PreparedSelection
                If selected Is Nothing Then
                    Throw New InvalidOperationException(
                        "Keine gültige Auswahl vorhanden.")
                End If

                ' The de-DE culture gives comma decimals and dot grouping, so 1234.5 becomes
                ' "1.234,50".
                Dim germanFormat As Globalization.CultureInfo =
                    Globalization.CultureInfo.GetCultureInfo("de-DE")
                ' Each line is listed with its negated net; for example, a line at position 3 with
                ' Net -80 shows "3: 80,00 EUR salden netto".
                Dim selectedLines As String = String.Join(
                    Environment.NewLine,
                    selected.Lines.Select(
                        Function(line As InvoiceLine) _
                        line.SourcePosition & ": " &
                        (-line.Net).ToString("N2", germanFormat) &
                        " EUR salden netto"))
                ' OriginalInvoiceDate is nullable, and reading .Value when it has none throws
                ' InvalidOperationException, which the first Catch shows as a warning. Button2
                ' makes No the default, so Enter does not confirm.
                If CorrectionDialogMessages.Show(Me,
                    "Soll die Teilkorrektur zu " & selected.OriginalInvoiceNumber &
                    " vom " & selected.OriginalInvoiceDate.Value.
                    ToString("dd.MM.yyyy", germanFormat) & " wirklich angelegt werden?" &
                    Environment.NewLine & Environment.NewLine & selectedLines & Environment.NewLine &
                    "Netto " & selected.Net.ToString("N2", germanFormat) &
                    " EUR; MwSt. " & selected.Tax.ToString("N2", germanFormat) &
                    " EUR; Brutto " & selected.Gross.ToString("N2", germanFormat) & " EUR." &
                    Environment.NewLine & Environment.NewLine &
                    "Eigene Nummer und separate erste Textzeile mit Originalbezug. Das Original bleibt unverändert." &
                    Environment.NewLine &
                    "Ist bereits eine Korrektur vorhanden, wird keine weitere angelegt – auch bei abweichender Auswahl." &
                    Environment.NewLine &
                    "Keine automatische Ausgabe und kein automatischer Versand.",
                    "Teilkorrektur wirklich anlegen?",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                    MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Return

                ' This third check comes right before writing, since the confirmation box was
                ' open; the connection is then re-read and validated again in case it changed.
                RequirePartialCorrectionSelectionContext()
                Me.UseWaitCursor = True
                Me.Cursor = Cursors.WaitCursor
                builder = CancellationTestConnection()
                Report5OutputEnvironment.RequireAllowed(
                    builder.Host, builder.Database, builder.Port, True)
                ' With pooling off, this connection is opened fresh and fully closed when the
                ' Using block ends, instead of being returned to a pool.
                builder.Pooling = False
                ' Each selection carries the source position and the negated line net as
                ' CreditNetAmount, so a Net of -80 becomes 80, the same figure the prompt showed.
                Dim selections As PartialCorrectionSelection() =
                    selected.Lines.Select(
                        Function(line As InvoiceLine) _
                        New PartialCorrectionSelection With {
                            .SourcePosition = line.SourcePosition,
                            .CreditNetAmount = (-line.Net)
                        }).ToArray()
                Dim result As CorrectionRecordCreationResult
                Using connection As New Devart.Data.MySql.MySqlConnection(
                    builder.ConnectionString)
                    connection.Open()
                    ' CreateOrGet receives another copy of the original, so the stored
                    ' selectionOriginal is not exposed to it. Its working files go under
                    ' DataDirectory\Teilkorrekturen\<original number>\Datensatzanlage, and
                    ' Date.Today is passed as the date.
                    result = New GeneralPartialCorrectionRecordCreator().
                        CreateOrGet(connection, selectionData,
                            selectionOriginal.DeepCopy(), selections, Date.Today,
                            IO.Path.Combine(Report5OutputEnvironment.DataDirectory,
                                "Teilkorrekturen", selectionOriginal.Number,
                                "Datensatzanlage"))
                End Using
                Me.Cursor = originalCursor
                Me.UseWaitCursor = originalWaitCursor
                ' When Created is False, ShowExistingCorrection reports the returned number and
                ' the run ends; as the prompt says, no further correction is created, even for a
                ' different selection.
                If Not result.Created Then
                    CorrectionDialogMessages.ShowExistingCorrection(Me, selectionOriginal.Number,
                        result.InvoiceNumber)
                    Return
                End If
                ' The new number is formatted with the invariant culture behind an "R" prefix, the
                ' same "R"-plus-digits form that the context checks compare.
                CorrectionDialogMessages.Show(Me,
                    "Die Teilkorrektur wurde angelegt: R" &
                    result.InvoiceNumber.ToString(System.Globalization.CultureInfo.InvariantCulture) &
                    Environment.NewLine & "Eigene Nummer; " &
                    result.RowCount.ToString(System.Globalization.CultureInfo.InvariantCulture) &
                    " Datensätze. Die Rechnungsliste bitte aktualisieren." &
                    Environment.NewLine & Environment.NewLine &
                    "Die Vorschau bleibt beim Original. Bitte die Korrekturrechnung neu öffnen. Die Ausgabe erfolgt über die regulären PDF-, FiBu- und Mailfunktionen.",
                    "Teilkorrektur", MessageBoxButtons.OK,
                    MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            End Using
        Catch ex As InvalidOperationException
            CorrectionDialogMessages.Show(Me, ex.Message, "Teilkorrektur",
                MessageBoxButtons.OK, MessageBoxIcon.Warning,
                MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            CorrectionDialogMessages.Show(Me,
                "Die Teilkorrektur wurde angehalten (" & ex.GetType().Name & "). Bitte vorhandene Belege, Datenbankverbindung und Arbeitsordner prüfen. Kein automatischer Wiederholungsversuch.",
                "Teilkorrektur", MessageBoxButtons.OK,
                MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        Finally
            selectionBusy = False
            Me.Cursor = originalCursor
            Me.UseWaitCursor = originalWaitCursor
            If toolItem IsNot Nothing AndAlso Not toolItem.IsDisposed Then
                toolItem.Enabled = True
            End If
        End Try
    End Sub

    ''' <summary>
    ''' This method is called from inside the Try block of RunPartialCorrectionSelection, which
    ''' reports its exceptions and restores the busy flag, the cursor and the toolbar item.
    ''' </summary>
    Private Sub RunGeneralFullCorrection()
        RequirePartialCorrectionSelectionContext()
        ' PrepareFull is used only for the line count and totals in the prompt; the creator later
        ' receives a copy of the original itself.
        Dim fullSelection As InvoiceSnapshot =
            GeneralPartialCorrectionSelection.PrepareFull(selectionOriginal)
        Dim germanFormat As Globalization.CultureInfo =
            Globalization.CultureInfo.GetCultureInfo("de-DE")
        If CorrectionDialogMessages.Show(Me,
            "Soll die Rechnung " & selectionOriginal.Number &
            " vom " & selectionOriginal.IssueDate.ToString("dd.MM.yyyy", germanFormat) &
            " wirklich vollständig korrigiert werden?" & Environment.NewLine & Environment.NewLine &
            fullSelection.Lines.Count.
                ToString(System.Globalization.CultureInfo.InvariantCulture) &
            " berechnete Position(en)." & Environment.NewLine &
            "Netto " & fullSelection.Net.ToString("N2", germanFormat) &
            " EUR; MwSt. " & fullSelection.Tax.ToString("N2", germanFormat) &
            " EUR; Brutto " & fullSelection.Gross.ToString("N2", germanFormat) & " EUR." &
            Environment.NewLine & Environment.NewLine &
            "Eigene Nummer und separate erste Textzeile mit Originalbezug. Das Original bleibt unverändert." &
            Environment.NewLine &
            "Bei vorhandener Teil- oder Vollkorrektur wird keine weitere Korrektur angelegt." &
            Environment.NewLine &
            "Keine automatische Ausgabe und kein automatischer Versand.",
            "Vollständige Korrektur wirklich anlegen?",
            MessageBoxButtons.YesNo, MessageBoxIcon.Question,
            MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Return

        ' The context is rechecked after the prompt, then the connection is re-read, validated and
        ' opened unpooled, as in the partial path.
        RequirePartialCorrectionSelectionContext()
        Me.UseWaitCursor = True
        Me.Cursor = Cursors.WaitCursor
        Dim builder As Devart.Data.MySql.MySqlConnectionStringBuilder =
            CancellationTestConnection()
        Report5OutputEnvironment.RequireAllowed(
            builder.Host, builder.Database, builder.Port, True)
        builder.Pooling = False
        Dim result As CorrectionRecordCreationResult
        Using connection As New Devart.Data.MySql.MySqlConnection(
            builder.ConnectionString)
            connection.Open()
            ' CreateFullOrGet takes no line selections. Its files go under Korrekturen instead of
            ' Teilkorrekturen, so full and partial working files stay apart for each original
            ' number.
            result = New GeneralPartialCorrectionRecordCreator().
                CreateFullOrGet(connection, selectionData,
                    selectionOriginal.DeepCopy(), Date.Today,
                    IO.Path.Combine(Report5OutputEnvironment.DataDirectory,
                        "Korrekturen", selectionOriginal.Number, "Datensatzanlage"))
        End Using
        Me.Cursor = Cursors.Default
        Me.UseWaitCursor = False
        ' When Created is False, ShowExistingCorrection reports the returned number and the method
        ' ends without the success message.
        If Not result.Created Then
            CorrectionDialogMessages.ShowExistingCorrection(Me, selectionOriginal.Number,
                result.InvoiceNumber)
            Return
        End If
        CorrectionDialogMessages.Show(Me,
            "Die vollständige Korrekturrechnung wurde angelegt: R" &
            result.InvoiceNumber.ToString(System.Globalization.CultureInfo.InvariantCulture) &
            Environment.NewLine & result.RowCount.
                ToString(System.Globalization.CultureInfo.InvariantCulture) &
            " Datensätze mit eigener erster Textzeile. Bitte die Rechnungsliste aktualisieren und die neue Nummer mitteilen." &
            Environment.NewLine & Environment.NewLine &
            "Die Vorschau bleibt beim Original. Bitte die Korrekturrechnung neu öffnen. Die Ausgabe erfolgt über die regulären PDF-, FiBu- und Mailfunktionen.",
            "Vollständige Korrektur", MessageBoxButtons.OK,
            MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
    End Sub

    ''' <summary>
    ''' Clearing every numbered-correction field makes RequireNumberedCorrectionContext fail until a
    ''' new correction is initialized. The method then restores the default captions and removes the
    ''' correction toolbar button; the Nothing checks let it run when the buttons are not set.
    ''' </summary>
    Private Sub ResetCorrectionFormState()
        numberedCorrectionTest = False
        numberedCorrectionGeneral = False
        numberedCorrectionGeneralFull = False
        numberedCorrectionGeneralContactId = 0
        numberedCorrectionGeneralReport = Nothing
        numberedCorrectionInvoiceNumber = Nothing
        numberedCorrectionProcessor = Nothing
        cancellationOriginalSnapshot = Nothing
        ResetPartialCorrectionFormTest()
        invoiceMailTestAttempted = False
        If RadButton1 IsNot Nothing Then
            RadButton1.Text = "    PDF speichern"
        End If
        If RadButton2 IsNot Nothing Then
            RadButton2.Text = "    FiBu speichern"
        End If
        If Button1 IsNot Nothing Then
            Button1.Text = "     Mail senden"
        End If
        CorrectionToolbarButton.Remove(ReportViewer1)
    End Sub

    ''' <summary>
    ''' 26110883 is the one partial-correction case; all other numbered corrections come from
    ''' RenverelCorrectionTestCase.
    ''' </summary>
    Private Shared Function IsNumberedCorrectionTestNumber(ByVal number As Long) As Boolean
        Return RenverelCorrectionTestCase.ForCorrection(number) IsNot Nothing OrElse
            number = RenverelNumberedPartialCorrectionTest.CorrectionNumber
    End Function

    Private Sub InitializeNumberedCorrectionTest(
        ByVal data As RenverelInvoiceData,
        ByVal factory As Func(Of Common.DbConnection),
        ByVal host As String,
        ByVal database As String,
        ByVal port As Integer)
        ' numberedCorrectionTest is set to True only near the end, so a throw anywhere below
        ' leaves the context checks failing. RequireAllowed rejects a host, database or port that
        ' is not permitted for output.
        ResetCorrectionFormState()
        Report5OutputEnvironment.RequireAllowed(host, database, port, True)
        Dim testCase As RenverelCorrectionTestCase = RenverelCorrectionTestCase.ForCorrection(data.InvoiceNumber)
        Dim partialCorrection As Boolean = data.InvoiceNumber = RenverelNumberedPartialCorrectionTest.CorrectionNumber
        ' Only two kinds of number pass: one that ForCorrection knows, or the partial-correction
        ' constant. Any other number throws before any data is read.
        If testCase Is Nothing AndAlso Not partialCorrection Then
            Throw New InvalidOperationException("Korrekturfall nicht freigegeben.")
        End If
        ' In the non-partial branch, testCase cannot be Nothing here because of the check above.
        Dim originalNumber As Long = If(partialCorrection, RenverelNumberedPartialCorrectionTest.OriginalNumber, testCase.OriginalNumber)
        ' The original is read through the supplied factory and mapped to a snapshot. The
        ' correction snapshot is then derived from the correction data, the raw original data and
        ' that snapshot.
        Dim originalData As RenverelInvoiceData = New RenverelInvoiceDataReader().Read(factory, database, originalNumber)
        Dim original As InvoiceSnapshot = New RenverelInvoiceMapper().Create(
            originalData, ReadInvoiceTestMapping(originalData))
        Dim correction As InvoiceSnapshot = If(partialCorrection,
            RenverelNumberedPartialCorrectionTest.CreateSnapshot(data, originalData, original),
            RenverelNumberedCorrectionTest.CreateSnapshot(data, originalData, original))
        ' Unlike the down-payment run, the tools and licence file come from ReadTestDataDirectory,
        ' not from the runtime directory.
        Dim toolsDirectory As String = IO.Path.Combine(ReadTestDataDirectory, "Werkzeuge")
        Dim validator As New MustangInvoiceValidator(
            IO.Path.Combine(toolsDirectory, "java17", "jre", "bin", "java.exe"),
            IO.Path.Combine(toolsDirectory, "Mustang-CLI-2.26.0.jar"))
        ' The processor writes to DataDirectory\Teilkorrekturen or \Korrekturen plus the
        ' correction number; CorrectionTestArea later chooses between the same two folder names.
        numberedCorrectionProcessor = New RenverelNumberedCorrectionTest(
            correction,
            IO.Path.Combine(ReadTestDataDirectory, "wellaria-license.txt"),
            IO.Path.Combine(Report5OutputEnvironment.DataDirectory,
                If(partialCorrection, "Teilkorrekturen", "Korrekturen"), correction.Number),
            validator)
        report5 = New Report5(correction, data)
        report5.ApplyInvoicePaper(DocumentOutputChoice.UseInvoiceLetterhead)
        report5.Name = "Korrekturrechnung_" & correction.Number & "_vom_" &
            correction.IssueDate.ToString("dd.MM.yyyy", System.Globalization.CultureInfo.InvariantCulture)
        PrepareReport5InvoiceExport(numberedCorrectionProcessor)
        ' These fields are what RequireNumberedCorrectionContext compares later: the flag, the
        ' number in "R"-plus-digits form, the contact id (652 for the partial case and 876
        ' otherwise, the same literals checked there) and an issue date that is not the default.
        numberedCorrectionTest = True
        numberedCorrectionInvoiceNumber = correction.Number
        normalInvoicePdfOnly = True
        normalInvoiceContactId = If(partialCorrection, 652, 876)
        normalInvoiceIssueDate = correction.IssueDate
        ' The viewer renders the very instance held in report5, which the context checks compare
        ' by reference.
        ReportViewer1.ReportSource = New Telerik.Reporting.InstanceReportSource() With {
            .ReportDocument = DirectCast(report5, Telerik.Reporting.IReportDocument)
        }
        ReportViewer1.ShowExportButton = True
        ReportViewer1.ShowPrintButton = True
        ReportViewer1.RefreshReport()
        Me.Text = "Report5 - Korrekturrechnung " & correction.Number
        RadButton1.Text = "    PDF speichern"
        RadButton1.Enabled = True
        RadButton2.Text = "    FiBu speichern"
        RadButton2.Enabled = True
        Button1.Text = "    Mailversand"
        Button1.Enabled = True
        RadButton3.Visible = False
    End Sub

    Private Sub RequireNumberedCorrectionContext(
        Optional ByVal expectedNumber As String = Nothing)
        Dim builder As Devart.Data.MySql.MySqlConnectionStringBuilder =
            CancellationTestConnection()
        Report5OutputEnvironment.RequireAllowed(
            builder.Host, builder.Database, builder.Port, True)
        Dim number As Long
        ' The parse must round-trip, so the number must be "R" plus digits with no leading zeros
        ' or extra letters. For example, "R0123" parses to 123 but rebuilds as "R123", and "RR5"
        ' trims to 5 but rebuilds as "R5"; both are rejected. The number must also be a released
        ' test number or belong to a general correction, and it must equal "R" plus the open
        ' AktReNr.
        If Not (
            numberedCorrectionTest AndAlso normalInvoiceTest AndAlso
            normalInvoiceZugferdEnabled AndAlso invoiceExport IsNot Nothing AndAlso
            report5 IsNot Nothing AndAlso numberedCorrectionProcessor IsNot Nothing AndAlso
            Not String.IsNullOrWhiteSpace(numberedCorrectionInvoiceNumber) AndAlso
            Long.TryParse(numberedCorrectionInvoiceNumber.TrimStart("R"c),
                          number) AndAlso
            (IsNumberedCorrectionTestNumber(number) OrElse
             numberedCorrectionGeneral) AndAlso
            number > 0 AndAlso
            numberedCorrectionInvoiceNumber =
                "R" & number.ToString(
                    System.Globalization.CultureInfo.InvariantCulture) AndAlso
            MainForm1.Lizname = "RENVEREL" AndAlso
            DocumentOutputChoice.IsInvoicePaperSelected() AndAlso
            "R" & Convert.ToString(MainForm1.AktReNr,
                System.Globalization.CultureInfo.InvariantCulture).Trim() =
                numberedCorrectionInvoiceNumber AndAlso
            normalInvoiceContactId = If(numberedCorrectionGeneral,
                numberedCorrectionGeneralContactId, If(number = RenverelNumberedPartialCorrectionTest.CorrectionNumber, 652L, 876L)) AndAlso
            normalInvoiceIssueDate <> Nothing) Then Throw New InvalidOperationException(
            "Der freigegebene Korrekturbeleg oder die Datenbankverbindung wurde gewechselt.")
        ' For general corrections, the contact id must be positive and report5 must still be the
        ' report recorded for that correction, compared by reference.
        If numberedCorrectionGeneral AndAlso
            (numberedCorrectionGeneralContactId <= 0 OrElse
                Not ReferenceEquals(report5, numberedCorrectionGeneralReport)) Then
            Throw New InvalidOperationException(
                "Der Teilkorrektur-Bericht wurde gewechselt.")
        End If
        ' Callers can pass the number they captured before a long output step; a switch to another
        ' correction in the meantime then throws instead of mixing files.
        If expectedNumber IsNot Nothing AndAlso
            expectedNumber <> numberedCorrectionInvoiceNumber Then
            Throw New InvalidOperationException(
                "Korrekturbeleg wurde waehrend der Ausgabe gewechselt.")
        End If
    End Sub

    Private Sub RequireNumberedCorrectionTransportContext(
        Optional ByVal expectedNumber As String = Nothing)
        ' This method adds no checks of its own, so transport callers get exactly the same
        ' validation.
        RequireNumberedCorrectionContext(expectedNumber)
    End Sub

    Private Function CorrectionTestArea() As String
        ' The result is "Korrekturen" when the correction is either not general or a general full
        ' correction, and its number is not R26110883; otherwise it is "Teilkorrekturen". For
        ' example, a general partial correction, or the number R26110883, yields Teilkorrekturen.
        Return If(Not ((Not numberedCorrectionGeneral OrElse
                        numberedCorrectionGeneralFull) AndAlso
                       numberedCorrectionInvoiceNumber <>
                       "R26110883"), "Teilkorrekturen",
                  "Korrekturen")
    End Function

    Private Function CorrectionAccountingTestRoot() As String
        ' The context is validated first, so no path is built for a stale or switched correction.
        ' For example, a full correction R500 gives DataDirectory\Korrekturen\R500\FiBu.
        RequireNumberedCorrectionTransportContext()
        Return IO.Path.Combine(Report5OutputEnvironment.DataDirectory,
                               CorrectionTestArea(), numberedCorrectionInvoiceNumber,
                               "FiBu")
    End Function
End Class
