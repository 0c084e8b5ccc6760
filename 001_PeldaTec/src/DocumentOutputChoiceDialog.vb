' A dialog that lets the user pick the document kind (standard, advance, standing, or a final
' invoice with paid down payments) and the paper (letterhead or blank) before a document is
' output. The caller builds it, then calls the Enable and Load methods to set flags that decide
' which options can be changed and which hint is shown. Each of those methods, and every radio
' toggle, ends in RefreshHint, which rebuilds visibility, row heights, window size and hint text
' from the flags and the radio states. For standing invoices a field panel collects billing month,
' payment rule and first due date; UpdateStandingFirstDue fills in the due date when
' StandingInvoiceTerms can compute it. After the dialog closes with OK, the caller reads
' SelectedKind, UseLetterhead, SelectedStandingTerms and AdvancePdfTestRequested.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Public NotInheritable Class DocumentOutputChoiceDialog
    Inherits RadForm

    ''' <summary>
    ''' Checked by default, so SelectedKind gives Standard until another option is chosen. The
    ''' constructor puts standard, advance, standing and finalChoice into one parent panel, so they
    ''' act as a single radio group; letterhead and blank form a second group.
    ''' </summary>
    Private ReadOnly standard As New RadRadioButton With {.AutoSize = True, .IsChecked = True}
    Private ReadOnly advance As New RadRadioButton With {.AutoSize = True}
    Private ReadOnly standing As New RadRadioButton With {.AutoSize = True}
    ''' <summary>
    ''' Hidden and disabled until EnableFinalInvoiceSelection(True) is called, so SelectedKind
    ''' cannot return FinalWithDownPayments before then.
    ''' </summary>
    Private ReadOnly finalChoice As New RadRadioButton With {.Text = "Schlussrechnung: bezahlte Anzahlungen auswählen", .AutoSize = True, .Visible = False, .Enabled = False}
    Private standingNumberingAvailable As Boolean
    Private standingAlreadyNumbered As Boolean
    Private standingNumberedOutputAvailable As Boolean
    Private loadedStandingTerms As StandingInvoiceTerms
    ''' <summary>
    ''' Set while LoadStandingTerms writes the three standing controls. Their change handlers call
    ''' UpdateStandingFirstDue, and without this guard a recalculation in the middle of loading
    ''' could overwrite the loaded due date.
    ''' </summary>
    Private loadingStandingTerms As Boolean
    ''' <summary>
    ''' True only while the due date on screen came from the calculation. When the rule stops
    ''' yielding a date, an automatic value is cleared, but a date the user typed is kept.
    ''' </summary>
    Private standingDueWasAutomatic As Boolean
    Private ReadOnly standingDueHint As New RadLabel With {.Dock = DockStyle.Fill, .AutoSize = False}
    ''' <summary>
    ''' Four rows: the three labelled fields, then the due-date hint spanning both columns.
    ''' </summary>
    Private ReadOnly standingFields As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .RowCount = 4, .BackColor = Color.Transparent, .Visible = False}
    Private ReadOnly standingMonth As New RadDateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "MMMM yyyy", .Dock = DockStyle.Fill}
    Private ReadOnly standingPayment As New RadTextBox With {.Multiline = True, .MaxLength = 1000, .Dock = DockStyle.Fill}
    Private ReadOnly standingDue As New RadDateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "dd.MM.yyyy", .Dock = DockStyle.Fill}
    Private choicesLayout As TableLayoutPanel
    Private finalNumberingAvailable As Boolean
    Private ReadOnly letterhead As New RadRadioButton With {.Text = "Briefbogen", .AutoSize = True, .IsChecked = True}
    Private ReadOnly blank As New RadRadioButton With {.Text = "Blanko", .AutoSize = True}
    Private ReadOnly hint As New RadLabel With {.Dock = DockStyle.Fill, .AutoSize = False}
    ''' <summary>
    ''' True when the stored selection is numbered or comes from an invoice call. It disables the
    ''' kind radios and the standing fields and makes the due date read-only.
    ''' </summary>
    Private selectionLocked As Boolean
    Private selectionNumbered As Boolean
    Private kindLockHint As String
    Private offerPdfTestAvailable As Boolean
    Private offerPdfTestRequested As Boolean
    Private numberedAdvanceOutputAvailable As Boolean
    Private existingAdvancePreview As Boolean
    Private ReadOnly offerPdfTestButton As New RadButton With {.Name = "AdvanceOfferPdfTestButton", .Text = "Anzahlungs-Test-PDF", .Size = New Size(200, 32), .Visible = False, .Enabled = False}
    Private ReadOnly testActions As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .WrapContents = False, .BackColor = Color.Transparent, .Margin = New Padding(0), .Padding = New Padding(0, 4, 0, 4), .Visible = False}

    ''' <summary>
    ''' Changes only the standing hint text, which separates the existing-number case from the
    ''' new-number case.
    ''' </summary>
    Public Sub EnableStandingNumbering(available As Boolean, alreadyNumbered As Boolean)
        standingNumberingAvailable = available
        standingAlreadyNumbered = alreadyNumbered
        RefreshHint()
    End Sub

    Public Sub EnableStandingNumberedOutput(available As Boolean)
        standingNumberedOutputAvailable = available
        RefreshHint()
    End Sub

    ''' <summary>
    ''' Passing Nothing clears all three fields; the constructor does this. After the guarded block,
    ''' one recalculation runs, so a computable rule replaces the loaded due date, but only while
    ''' standing is checked and the selection is unlocked.
    ''' </summary>
    Public Sub LoadStandingTerms(terms As StandingInvoiceTerms)
        loadingStandingTerms = True
        Try
            loadedStandingTerms = terms
            standingDueWasAutomatic = False
            standingMonth.NullableValue = If(terms Is Nothing, CType(Nothing, Date?), terms.FirstPeriodStart)
            standingPayment.Text = If(terms Is Nothing, "", terms.PaymentRule)
            standingDue.NullableValue = If(terms Is Nothing, CType(Nothing, Date?), terms.FirstAgreedDueDate)
        Finally
            loadingStandingTerms = False
        End Try
        UpdateStandingFirstDue()
    End Sub

    ''' <summary>
    ''' Checks in order: loading guard, lock, standing not checked, then calculation. A picked month
    ''' is reduced to its first day, so a value on the 17th becomes the 1st of the same month and
    ''' year before it is passed with the payment text.
    ''' </summary>
    Private Sub UpdateStandingFirstDue()
        If loadingStandingTerms Then Return
        ' When locked, returns before any calculation, so the stored first due date stays as it is
        ' and cannot be edited.
        If selectionLocked Then
            standingDue.Enabled = False
            standingDueHint.Text = "Gespeicherte erste Fälligkeit (nur lesbar)."
            Return
        End If
        If Not standing.IsChecked Then Return

        Dim calculated As Date?
        If standingMonth.NullableValue.HasValue Then
            Dim month = standingMonth.NullableValue.Value
            calculated = StandingInvoiceTerms.CalculateFirstDueDate(New Date(month.Year, month.Month, 1), standingPayment.Text)
        End If

        ' A date from the calculation locks the picker so it cannot disagree with the rule. No
        ' date unlocks it for manual entry.
        If calculated.HasValue Then
            standingDue.NullableValue = calculated
            standingDue.Enabled = False
            standingDueWasAutomatic = True
            standingDueHint.Text = "Automatisch berechnet; Werktage: Montag bis Freitag. Mit Weiter speichern."
        Else
            If standingDueWasAutomatic Then standingDue.NullableValue = Nothing
            standingDueWasAutomatic = False
            standingDue.Enabled = True
            standingDueHint.Text = "Keine eindeutige gültige Regel: erste Fälligkeit bitte manuell eingeben."
        End If
    End Sub

    ''' <summary>
    ''' Nothing for any kind other than Standing. The exception when month or due date is empty is
    ''' what the Weiter handler catches to keep the dialog open. The payment text is passed as it
    ''' is, even when empty.
    ''' </summary>
    Public ReadOnly Property SelectedStandingTerms As StandingInvoiceTerms
        Get
            If SelectedKind <> PreparedDocumentKind.Standing Then Return Nothing
            If Not standingMonth.NullableValue.HasValue OrElse Not standingDue.NullableValue.HasValue Then Throw New InvalidOperationException("Bitte Abrechnungsmonat und erste vereinbarte Faelligkeit eingeben.")
            Dim month = standingMonth.NullableValue.Value
            Return New StandingInvoiceTerms(New Date(month.Year, month.Month, 1), standingPayment.Text, standingDue.NullableValue.Value)
        End Get
    End Property

    Public Sub EnableFinalNumbering(available As Boolean)
        finalNumberingAvailable = available
        RefreshHint()
    End Sub

    ''' <summary>
    ''' Turning it on resets the choice to standard and grows the kind row from 132 to 160 so the
    ''' fourth radio line fits.
    ''' </summary>
    Public Sub EnableFinalInvoiceSelection(available As Boolean)
        finalChoice.Visible = available
        finalChoice.Enabled = available
        If available Then
            standard.Enabled = True
            finalChoice.IsChecked = False
            standard.IsChecked = True
        End If
        If choicesLayout IsNot Nothing Then choicesLayout.RowStyles(1).Height = If(available, 160, 132)
        If available Then ClientSize = New Size(600, 500)
        RefreshHint()
    End Sub

    ''' <summary>
    ''' Requires EnableFinalInvoiceSelection(True) first; otherwise it throws. It also disables the
    ''' standard option so the user cannot fall back to a plain invoice.
    ''' </summary>
    Public Sub SelectStoredFinalInvoice()
        If Not finalChoice.Enabled Then Throw New InvalidOperationException("Gespeicherte Schlusszuordnung kann hier nicht ausgegeben werden.")
        finalChoice.IsChecked = True
        standard.Enabled = False
        RefreshHint()
    End Sub

    Public Sub EnableExistingAdvancePreview(available As Boolean)
        existingAdvancePreview = available
        RefreshHint()
    End Sub

    ''' <summary>
    ''' Relabels the advance option and makes RefreshHint show the numbering prompt text while the
    ''' selection is not yet numbered.
    ''' </summary>
    Public Sub EnableNumberedAdvanceOutput(available As Boolean)
        numberedAdvanceOutputAvailable = available
        If available Then advance.Text = "Anzahlungsrechnung"
        RefreshHint()
    End Sub

    ''' <summary>
    ''' True only when the dialog was closed through the test-PDF button, which also returns OK, so
    ''' callers must check this flag to tell it apart from Weiter.
    ''' </summary>
    Public ReadOnly Property AdvancePdfTestRequested As Boolean
        Get
            Return offerPdfTestRequested
        End Get
    End Property

    Public Sub EnableOfferAdvancePdfTest(available As Boolean)
        offerPdfTestAvailable = False
        offerPdfTestButton.Visible = available
        If available Then ClientSize = New Size(600, 480)
        RefreshHint()
    End Sub

    ''' <summary>
    ''' Maps the stored kind onto the radios. Either numbered or invoiceCall locks the kind, but the
    ''' hint depends only on numbered. For example, numbered False with invoiceCall True gives a
    ''' locked kind with the message that the offer's stored kind is taken over.
    ''' </summary>
    Public Sub LoadStoredSelection(kind As StoredDocumentKind, numbered As Boolean, Optional invoiceCall As Boolean = False)
        selectionNumbered = numbered
        selectionLocked = numbered OrElse invoiceCall
        kindLockHint = If(numbered, "Die Belegart dieser bereits nummerierten Rechnung ist gesperrt.", "Bei RE wird die gespeicherte Belegart des Angebots unverändert übernommen.")
        ' Each IsChecked change fires ToggleStateChanged and so RefreshHint. The lock flags are
        ' set above so that those calls already see the locked state. A stored kind matching none
        ' of the three leaves all unchecked, and SelectedKind then falls back to Standard.
        standard.IsChecked = kind = StoredDocumentKind.Standard
        advance.IsChecked = kind = StoredDocumentKind.Advance
        standing.IsChecked = kind = StoredDocumentKind.Standing
        standard.Enabled = Not selectionLocked
        advance.Enabled = Not selectionLocked
        standing.Enabled = Not selectionLocked
        RefreshHint()
    End Sub

    Public ReadOnly Property SelectedKind As PreparedDocumentKind
        Get
            ' Precedence is final, then standing, then advance, then standard, which is also the
            ' result when nothing is checked.
            Return If(finalChoice.IsChecked, PreparedDocumentKind.FinalWithDownPayments, If(standing.IsChecked, PreparedDocumentKind.Standing, If(advance.IsChecked, PreparedDocumentKind.Advance, PreparedDocumentKind.Standard)))
        End Get
    End Property

    Public ReadOnly Property UseLetterhead As Boolean
        Get
            Return letterhead.IsChecked
        End Get
    End Property

    Public Sub New(isInvoice As Boolean)
        Text = If(isInvoice, "Rechnungsausgabe", "Angebotsausgabe")
        ThemeName = ThemeResolutionService.ApplicationThemeName
        ShowIcon = False
        ShowInTaskbar = False
        MinimizeBox = False
        MaximizeBox = False
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        AutoScaleMode = AutoScaleMode.Dpi
        Font = SystemFonts.MessageBoxFont
        ClientSize = New Size(600, 450)
        standard.Text = If(isInvoice, "Standardrechnung", "Standardangebot")
        advance.Text = If(isInvoice, "Anzahlungsrechnung", "Anzahlungsangebot")
        standing.Text = If(isInvoice, "Dauerrechnung", "Dauerrechnungsangebot")

        ' Row order is fixed: intro, kind group, paper group, standing fields (height 0 until
        ' standing is chosen), hint filling the rest, test actions, buttons. RefreshHint and
        ' EnableFinalInvoiceSelection set rows 1 and 3 by index.
        Dim layout = New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 1, .RowCount = 7, .Padding = New Padding(16), .BackColor = Color.Transparent}
        choicesLayout = layout
        layout.RowStyles.Add(New RowStyle(SizeType.Absolute, 28))
        layout.RowStyles.Add(New RowStyle(SizeType.Absolute, 132))
        layout.RowStyles.Add(New RowStyle(SizeType.Absolute, 100))
        layout.RowStyles.Add(New RowStyle(SizeType.Absolute, 0))
        layout.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        layout.RowStyles.Add(New RowStyle(SizeType.AutoSize))
        layout.RowStyles.Add(New RowStyle(SizeType.AutoSize))
        Dim intro = New RadLabel With {.Text = "Welche Ausgabe möchten Sie öffnen?", .AutoSize = True, .ThemeName = ThemeName}
        layout.Controls.Add(intro, 0, 0)
        layout.Controls.Add(ChoiceGroup("Belegart", standard, advance), 0, 1)
        standing.ThemeName = ThemeName
        standing.Margin = standard.Margin
        ' Adds standing and finalChoice to the flow panel that ChoiceGroup created for advance so
        ' all four share one radio group. The cast depends on ChoiceGroup placing its options in a
        ' FlowLayoutPanel.
        CType(advance.Parent, FlowLayoutPanel).Controls.Add(standing)
        CType(advance.Parent, FlowLayoutPanel).Controls.Add(finalChoice)
        finalChoice.ThemeName = ThemeName
        finalChoice.Margin = standard.Margin
        layout.Controls.Add(ChoiceGroup("Papier", letterhead, blank), 0, 2)
        hint.ThemeName = ThemeName
        hint.LabelElement.TextWrap = True
        standingFields.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 160))
        standingFields.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        standingFields.RowStyles.Add(New RowStyle(SizeType.Absolute, 36))
        standingFields.RowStyles.Add(New RowStyle(SizeType.Absolute, 80))
        standingFields.RowStyles.Add(New RowStyle(SizeType.Absolute, 36))
        standingFields.RowStyles.Add(New RowStyle(SizeType.Absolute, 36))
        Dim fieldLabels = {"Abrechnungsmonat", "Zahlungsweise", "Erste Fälligkeit"}
        Dim fields = {DirectCast(standingMonth, Control), standingPayment, standingDue}
        For i = 0 To fields.Length - 1
            Dim fieldLabel = New RadLabel With {.Text = fieldLabels(i), .AutoSize = True, .ThemeName = ThemeName, .Margin = New Padding(0, 5, 0, 0)}
            standingFields.Controls.Add(fieldLabel, 0, i)
            fields(i).Margin = New Padding(0, 0, 0, 8)
            standingFields.Controls.Add(fields(i), 1, i)
        Next
        standingDueHint.ThemeName = ThemeName
        standingDueHint.LabelElement.TextWrap = True
        standingFields.Controls.Add(standingDueHint, 0, 3)
        standingFields.SetColumnSpan(standingDueHint, 2)
        standingMonth.ThemeName = ThemeName
        standingPayment.ThemeName = ThemeName
        standingDue.ThemeName = ThemeName
        ' Runs before the change handlers are attached below, so clearing the fields here triggers
        ' no recalculation.
        LoadStandingTerms(Nothing)
        layout.Controls.Add(standingFields, 0, 3)
        layout.Controls.Add(hint, 0, 4)
        Dim actions = New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .WrapContents = False, .FlowDirection = FlowDirection.RightToLeft, .BackColor = Color.Transparent, .Margin = New Padding(0), .Padding = New Padding(0, 4, 0, 4)}
        Dim cancel = New RadButton With {.Text = "Abbrechen", .ThemeName = ThemeName, .Size = New Size(120, 32), .DialogResult = DialogResult.Cancel}
        Dim ok = New RadButton With {.Text = "Weiter", .ThemeName = ThemeName, .Size = New Size(120, 32)}
        ' For an unlocked standing choice, SelectedStandingTerms is read only to validate. Its
        ' exception shows a warning and leaves DialogResult unset, so the dialog stays open.
        ' Locked selections skip this check and always close with OK.
        AddHandler ok.Click, Sub()
                                 Try
                                     If SelectedKind = PreparedDocumentKind.Standing AndAlso Not selectionLocked Then
                                         Dim terms = SelectedStandingTerms
                                     End If
                                     DialogResult = System.Windows.Forms.DialogResult.OK
                                 Catch ex As InvalidOperationException
                                     CorrectionDialogMessages.Show(Me, ex.Message, "Dauerrechnung", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                                 End Try
                             End Sub
        actions.Controls.Add(cancel)
        actions.Controls.Add(ok)
        offerPdfTestButton.ThemeName = ThemeName
        ' Sets the request flag and closes with OK. It does nothing while the button is disabled.
        AddHandler offerPdfTestButton.Click, Sub()
                                                 If Not offerPdfTestButton.Enabled Then Return
                                                 offerPdfTestRequested = True
                                                 DialogResult = System.Windows.Forms.DialogResult.OK
                                             End Sub
        testActions.Controls.Add(offerPdfTestButton)
        layout.Controls.Add(testActions, 0, 5)
        layout.Controls.Add(actions, 0, 6)
        Controls.Add(layout)
        AcceptButton = If(isInvoice, ok, ok)
        CancelButton = cancel
        ' Month and payment edits recalculate the due date; the due picker itself has no handler,
        ' so a manual date is never recomputed.
        AddHandler standingMonth.ValueChanged, Sub() UpdateStandingFirstDue()
        AddHandler standingPayment.TextChanged, Sub() UpdateStandingFirstDue()
        AddHandler standard.ToggleStateChanged, Sub(sender, e) RefreshHint()
        AddHandler advance.ToggleStateChanged, Sub(sender, e) RefreshHint()
        AddHandler standing.ToggleStateChanged, Sub(sender, e) RefreshHint()
        AddHandler finalChoice.ToggleStateChanged, Sub(sender, e) RefreshHint()
        AddHandler letterhead.ToggleStateChanged, Sub(sender, e) RefreshHint()
        AddHandler blank.ToggleStateChanged, Sub(sender, e) RefreshHint()
        ' First pass that sizes the window and sets the hint from the defaults.
        RefreshHint()
    End Sub

    ''' <summary>
    ''' Builds a captioned group with two radios stacked top-down in a FlowLayoutPanel; the
    ''' constructor relies on that panel type to add more radios.
    ''' </summary>
    Private Function ChoiceGroup(caption As String, first As RadRadioButton, second As RadRadioButton) As TableLayoutPanel
        Dim group = New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 1, .RowCount = 2, .Margin = New Padding(0, 0, 0, 8), .BackColor = Color.Transparent}
        group.RowStyles.Add(New RowStyle(SizeType.AutoSize))
        group.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        Dim label = New RadLabel With {.Text = caption, .AutoSize = True, .ThemeName = ThemeName, .Margin = New Padding(0, 0, 0, 8)}
        Dim options = New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .Padding = New Padding(12, 0, 8, 0), .Margin = New Padding(0), .BackColor = Color.Transparent}
        first.ThemeName = ThemeName
        second.ThemeName = ThemeName
        first.Margin = New Padding(0, 0, 0, 8)
        second.Margin = first.Margin
        options.Controls.Add(first)
        options.Controls.Add(second)
        group.Controls.Add(label, 0, 0)
        group.Controls.Add(options, 0, 1)
        Return group
    End Function

    ''' <summary>
    ''' Hint text is assigned in layers, and each later assignment wins: the base text by kind, then
    ''' the lock text, then the existing-advance preview, then the kind-specific text. For example,
    ''' with standing checked and standingNumberedOutputAvailable set, the stored-output text
    ''' replaces everything before it.
    ''' </summary>
    Private Sub RefreshHint()
        standingFields.Visible = standing.IsChecked
        standingFields.Enabled = Not selectionLocked
        UpdateStandingFirstDue()
        If choicesLayout IsNot Nothing Then choicesLayout.RowStyles(3).Height = If(standing.IsChecked, 206, 0)
        ' Window height is 676 with the standing panel, 500 when the final option is visible, and
        ' 450 otherwise.
        If choicesLayout IsNot Nothing Then ClientSize = New Size(600, If(standing.IsChecked, 676, If(finalChoice.Visible, 500, 450)))
        testActions.Visible = False
        offerPdfTestButton.Enabled = False
        hint.Text = If(SelectedKind = PreparedDocumentKind.Advance, "Weiter übernimmt die Belegart Anzahlung. Die Ausgabe erfolgt mit der gewählten Papierart.", "Weiter öffnet den Beleg mit der gewählten Papierart. Abbrechen speichert keine Änderung.")
        If selectionLocked Then hint.Text = $"{kindLockHint} Nur die Papierart kann gewählt werden."
        If existingAdvancePreview Then hint.Text = "Weiter öffnet die vorhandene Anzahlungsrechnung. Es wird keine neue Rechnungsnummer vergeben."
        If standing.IsChecked Then
            ' A locked standing choice prefixes the lock reason; an unlocked one states that
            ' Weiter saves the standing kind.
            hint.Text = $"{If(selectionLocked, kindLockHint & " ", "Weiter speichert die Belegart Dauerrechnung. ")}Abrechnungsmonat, Zahlungsweise und erste Fälligkeit gehören zum Beleg. Weiter öffnet die Angebotsvorschau. Abbrechen speichert nichts."
            If standingNumberingAvailable Then hint.Text = If(standingAlreadyNumbered, "Weiter öffnet die Report5-Vorschau der vorhandenen Dauerrechnung. Keine neue Nummer. Ablage und Mailversand erfolgen über die Vorschau.", "Weiter öffnet die Sicherheitsabfrage. Erst Ja erstellt die Dauerrechnung mit eigener Rechnungsnummer und öffnet die Vorschau. Kein automatischer FiBu- oder Mailversand.")
            If standingNumberedOutputAvailable Then hint.Text = "Weiter öffnet die Report5-Vorschau der gespeicherten Dauerrechnung. Keine neue Nummer. PDF, FiBu, Diskette und Mail verwenden dieselbe Datei."
        ElseIf finalChoice.IsChecked Then
            ' A numbered selection reuses the existing final invoice, and this takes priority over
            ' the numbering prompt.
            If selectionNumbered Then
                hint.Text = "Weiter öffnet die vorhandene Schlussrechnung mit der gewählten Papierart. Keine neue Rechnungsnummer."
            ElseIf finalNumberingAvailable Then
                hint.Text = "Weiter öffnet die Sicherheitsabfrage zur Nummernvergabe und danach die Vorschau mit der gespeicherten Anzahlungszuordnung."
            Else
                hint.Text = "Weiter öffnet die Auswahl bezahlter Anzahlungen. Die Zuordnung wird vor der Nummernvergabe geprüft und gespeichert."
            End If
        ElseIf numberedAdvanceOutputAvailable AndAlso Not selectionNumbered Then
            hint.Text = "Weiter öffnet die Sicherheitsabfrage zur Nummernvergabe. Erst Ja erstellt die Anzahlungsrechnung und öffnet die Vorschau."
        End If
    End Sub

End Class
