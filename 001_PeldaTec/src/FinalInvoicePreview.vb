' Prepares and shows the payment-selection step for a final invoice ("Schlussrechnung").
' FinalInvoiceSelectionData holds the full invoice, the candidate advance invoices and their
' contexts, and turns a list of chosen invoice numbers into a FinalInvoicePreparation.
' FinalInvoiceSelectionDialog lists the candidates as checkable grid rows and calls Prepare again
' after every checkbox change. It enables its three action buttons only after Prepare returns
' without throwing. After OK, callers read SelectedNumbers and the two request flags;
' FinalInvoicePreviewRequest carries the data together with a frozen copy of the numbers.
Imports System.Globalization
Imports System.IO
Imports System.Windows.Forms
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

''' <summary>Prepared data for the Schlussrechnung payment-selection step.</summary>
Friend NotInheritable Class FinalInvoiceSelectionData
Friend ReadOnly Full As RenverelInvoiceData, Context As StoredDocumentContext, Defaults As RenverelInvoiceMappingOptions
''' <summary>
''' Sources and Contexts are parallel lists: Contexts(i) belongs to Sources(i), so Contexts needs at
''' least as many entries as Sources.
''' </summary>
Friend ReadOnly Sources As IList(Of RenverelInvoiceData), Contexts As IList(Of StoredDocumentContext), FullSnapshot As InvoiceSnapshot
''' <summary>
''' Advance rows whose InvoiceNumber is in this list start out checked in the dialog grid; the list
''' starts empty.
''' </summary>
Friend StoredNumbers As New List(Of Long)

Friend Sub New(fullData As RenverelInvoiceData, fullContext As StoredDocumentContext, mapping As RenverelInvoiceMappingOptions, candidates As IList(Of RenverelInvoiceData), candidateContexts As IList(Of StoredDocumentContext))
    Full = fullData : Context = fullContext : Defaults = mapping : Sources = candidates : Contexts = candidateContexts
    ' A numbered full invoice (InvoiceNumber > 0) is mapped with the automatic final-invoice
    ' mapping; an unnumbered one (0 or negative) goes through the unnumbered advance mapping
    ' instead.
    FullSnapshot = If(fullData.InvoiceNumber > 0L, New RenverelInvoiceMapper().Create(fullData, RenverelReport5AutomaticMapping.CreateFinalInvoice(fullData, mapping)), New RenverelInvoiceMapper().CreateUnnumberedAdvanceTest(fullData, mapping))
    ' Each candidate is run through CreateFromPaidInvoice with its mapped net amount and today's
    ' date; any exception thrown there leaves the constructor.
    For i = 0 To Sources.Count - 1 : FinalInvoicePreparation.CreateFromPaidInvoice(Sources(i), Defaults, Contexts(i), New RenverelInvoiceMapper().CreateNumberedAdvanceTest(Sources(i), mapping).Net, Date.Today) : Next
End Sub

''' <summary>
''' Linear search over Sources; if numbers repeat, the first match wins. The
''' InvalidOperationException message is what the dialog shows when a chosen advance can no longer
''' be found.
''' </summary>
Friend Function Find(number As Long) As RenverelInvoiceData
    For Each source In Sources : If source.InvoiceNumber = number Then Return source
    Next
    Throw New InvalidOperationException("Die ausgewählte Anzahlung ist nicht mehr bezahlt oder nicht mehr auswählbar. Auswahl abgebrochen.")
End Function
Friend Function Prepare(numbers As IList(Of Long)) As FinalInvoicePreparation
    Dim paid As New List(Of RenverelInvoiceData)(), paidContexts As New List(Of StoredDocumentContext)()
    ' The order of the numbers is kept. The context is found through IndexOf on the matched
    ' source, so it stays aligned with the parallel Contexts list.
    For Each number In numbers : Dim source = Find(number) : paid.Add(source) : paidContexts.Add(Contexts(Sources.IndexOf(source))) : Next
    ' Chooses the same numbered/unnumbered branch as the snapshot in the constructor; only the
    ' offer path is stamped with today's date.
    Return If(Full.InvoiceNumber > 0L, FinalInvoicePreparation.CreateForNumbered(Full, Context, FullSnapshot, Defaults, paid, paidContexts), FinalInvoicePreparation.CreateForOffer(Full, Context, Defaults, paid, paidContexts, Date.Today))
End Function
End Class

''' <summary>Selection request handed from payment selection to the final dialog.</summary>
Friend NotInheritable Class FinalInvoicePreviewRequest
Friend ReadOnly Data As FinalInvoiceSelectionData, Numbers As IList(Of Long)
Friend Sub New(data As FinalInvoiceSelectionData, numbers As IList(Of Long))
    ' Copies the numbers before wrapping them read-only, so later changes to the caller's list do
    ' not reach the request.
    Me.Data = data : Me.Numbers = New List(Of Long)(numbers).AsReadOnly()
End Sub
End Class

''' <summary>Payment-selection dialog for the final invoice document.</summary>
Friend NotInheritable Class FinalInvoiceSelectionDialog
Private ReadOnly data As FinalInvoiceSelectionData
Friend Property PreviewRequested As Boolean
Friend Property PdfTestRequested As Boolean
''' <summary>
''' Set only at the end of the constructor, so grid events raised while rows are being added do not
''' run Prepare early.
''' </summary>
Private ready As Boolean
Friend ReadOnly Property SelectedNumbers As IList(Of Long)
    Get
        Dim numbers As New List(Of Long)()
        ' Walks the grid rows in display order; the Tag holds the raw InvoiceNumber written when
        ' the row was added, which is what Find compares against.
        For Each row In payments.Rows : If Convert.ToBoolean(row.Cells("Selected").Value, CultureInfo.InvariantCulture) Then numbers.Add(Convert.ToInt64(row.Tag, CultureInfo.InvariantCulture))
        Next : Return numbers
    End Get
End Property
Friend Sub New(source As FinalInvoiceSelectionData)
    data = source
    Text = "Schlussrechnung zu A" & data.Context.OfferNumber.ToString(CultureInfo.InvariantCulture) & ""
    ThemeName = ThemeResolutionService.ApplicationThemeName : ShowIcon = False : ShowInTaskbar = False
    MinimizeBox = False : MaximizeBox = False : StartPosition = FormStartPosition.CenterParent : AutoScaleMode = AutoScaleMode.Dpi
    Font = SystemFonts.MessageBoxFont : ClientSize = New Size(950, 510) : MinimumSize = New Size(850, 450)
    Dim root As New TableLayoutPanel() With {.Dock = DockStyle.Fill, .Padding = New Padding(16), .ColumnCount = 1, .RowCount = 4, .BackColor = Color.Transparent}
    ' Rows: the info label sizes to its text, the grid takes the rest, the summary has a fixed 96
    ' pixels, and the buttons size to their content.
    root.RowStyles.Add(New RowStyle(SizeType.AutoSize)) : root.RowStyles.Add(New RowStyle(SizeType.Percent, 100F)) : root.RowStyles.Add(New RowStyle(SizeType.Absolute, 96F)) : root.RowStyles.Add(New RowStyle(SizeType.AutoSize))

    ' Add the final-invoice summary and selectable payment table.
    Dim culture = CultureInfo.GetCultureInfo("de-DE")
    Dim info As New RadLabel() With {.Text = data.FullSnapshot.Buyer.Name & Environment.NewLine &
        "Vollständige Leistung: " & data.FullSnapshot.Net.ToString("N2", culture) & " EUR netto + " & data.FullSnapshot.Tax.ToString("N2", culture) & " EUR MwSt. = " & data.FullSnapshot.Gross.ToString("N2", culture) & " EUR brutto." &
        Environment.NewLine & "Bitte die zugehörigen, vollständig bezahlten Anzahlungen auswählen. Mehrfachauswahl möglich.", .AutoSize = True, .ThemeName = ThemeName, .Margin = New Padding(0, 0, 0, 12)}
    root.Controls.Add(info, 0, 0)
    payments.Name = "FinalInvoicePaidAdvances" : payments.ThemeName = ThemeName : payments.Dock = DockStyle.Fill : payments.AllowAddNewRow = False : payments.AllowDeleteRow = False : payments.ShowGroupPanel = False : payments.ShowRowHeaderColumn = False
    payments.EnableSorting = False : payments.EnableGrouping = False : payments.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill
    ' Configure payment columns and checked advance rows.
    payments.Columns.Add(New GridViewCheckBoxColumn() With {.Name = "Selected", .HeaderText = "Abziehen", .Width = 70})
    For Each header In {"Rechnung", "Datum", "Angebot", "Netto EUR", "MwSt. EUR", "Brutto EUR"} : payments.Columns.Add(New GridViewTextBoxColumn() With {.Name = header, .HeaderText = header, .ReadOnly = True, .Width = 130}) : Next
    For i = 0 To data.Sources.Count - 1
        Dim advance = data.Sources(i), prepared = New RenverelInvoiceMapper().CreateNumberedAdvanceTest(advance, data.Defaults)
        ' The first value fills the checkbox column. The other cells show mapper output formatted
        ' for German display, such as 1.234,50 and 05.03.2024.
        Dim rowIndex = payments.Rows.Add(data.StoredNumbers.Contains(advance.InvoiceNumber), prepared.Number, prepared.IssueDate.ToString("dd.MM.yyyy", culture), "A" & data.Contexts(i).OfferNumber.ToString(CultureInfo.InvariantCulture), prepared.Net.ToString("N2", culture), prepared.Tax.ToString("N2", culture), prepared.Gross.ToString("N2", culture))
        ' The tag stores the raw InvoiceNumber rather than the displayed prepared.Number, so the
        ' selection maps straight back to Sources.
        payments.Rows(rowIndex).Tag = advance.InvoiceNumber
    Next
    root.Controls.Add(payments, 0, 1)
    summary.ThemeName = ThemeName : summary.LabelElement.TextWrap = True : summary.Padding = New Padding(0, 10, 0, 0) : root.Controls.Add(summary, 0, 2)
    Dim buttons As New FlowLayoutPanel() With {.Dock = DockStyle.Fill, .AutoSize = True, .FlowDirection = FlowDirection.RightToLeft, .WrapContents = False, .BackColor = Color.Transparent, .Padding = New Padding(0, 4, 0, 4)}
    Dim dismissButton = New RadButton() With {.Text = "Abbrechen", .Size = New Size(120, 32), .ThemeName = ThemeName, .DialogResult = DialogResult.Cancel}
    ' Because the panel flows right to left, the first control added (Abbrechen) sits at the far
    ' right and preview ends up leftmost. Setting CancelButton makes Escape close the dialog with
    ' Cancel.
    nextButton.ThemeName = ThemeName : pdfButton.ThemeName = ThemeName : previewButton.ThemeName = ThemeName : buttons.Controls.Add(dismissButton) : buttons.Controls.Add(nextButton) : buttons.Controls.Add(pdfButton) : buttons.Controls.Add(previewButton) : root.Controls.Add(buttons, 0, 3) : Controls.Add(root) : CancelButton = dismissButton
    ' Update totals and completion state immediately after checkbox-cell edits.
    AddHandler payments.ValueChanged, Sub(sender As Object, e As EventArgs) If ready AndAlso TypeOf payments.ActiveEditor Is RadCheckBoxEditor Then payments.EndEdit()
    AddHandler payments.CellValueChanged, Sub(sender As Object, e As GridViewCellEventArgs) RefreshSummary()
    AddHandler nextButton.Click, Sub(sender As Object, e As EventArgs)
                                     ' Commits any pending edit and recomputes before closing, so
                                     ' the result matches the last visible selection; if the
                                     ' refresh disables the button, the dialog stays open.
                                     payments.EndEdit() : RefreshSummary()
                                     If nextButton.Enabled Then DialogResult = DialogResult.OK
                                 End Sub
    AddHandler pdfButton.Click, Sub(sender As Object, e As EventArgs)
                                    payments.EndEdit() : RefreshSummary()
                                    ' In a single-line If, both colon-separated statements belong
                                    ' to the Then part, so the flag is set only when the dialog
                                    ' actually closes with OK.
                                    If pdfButton.Enabled Then PdfTestRequested = True : DialogResult = DialogResult.OK
                                End Sub
    AddHandler previewButton.Click, Sub(sender As Object, e As EventArgs)
                                        payments.EndEdit() : RefreshSummary()
                                        If previewButton.Enabled Then PreviewRequested = True : DialogResult = DialogResult.OK
                                    End Sub
    ' Computes the initial summary for any rows that were pre-checked.
    ready = True : RefreshSummary()
End Sub
Private Sub RefreshSummary()
    If Not ready Then Return
    ' Buttons are disabled before Prepare runs, so a failed preparation leaves them disabled.
    nextButton.Enabled = False : pdfButton.Enabled = False : previewButton.Enabled = False
    Try
        Dim prepared = data.Prepare(SelectedNumbers), culture = CultureInfo.GetCultureInfo("de-DE")
        summary.Text = "Gesamtbetrag: " & prepared.Gross.ToString("N2", culture) & " EUR | Bezahlte Anzahlungen: " & prepared.TotalPrepaidAmount.ToString("N2", culture) & " EUR | Restzahlung: " & prepared.DuePayableAmount.ToString("N2", culture) & " EUR" &
            Environment.NewLine & "Zahlungsstatus wird vor der Ausgabe erneut geprüft. XML/PDF nur im Arbeitsordner; keine Rechnungsnummer, FiBu-Ablage oder Mail."
        nextButton.Enabled = True : pdfButton.Enabled = True : previewButton.Enabled = True
    Catch ex As InvalidOperationException
        ' With nothing selected and no rows, this reports that no paid advances exist; with rows
        ' but no selection, it asks for one. Otherwise it shows the exception text, for example
        ' Find's message about an advance that is no longer selectable.
        summary.Text = If(SelectedNumbers.Count = 0, If(payments.Rows.Count = 0, "Keine vollständig bezahlte Anzahlungsrechnung dieses Kunden vorhanden.", "Bitte mindestens eine bezahlte Anzahlungsrechnung auswählen."), ex.Message)
    End Try
End Sub
End Class

''' <summary>Contact, offer, numbering and kind of a stored document.</summary>
Public NotInheritable Class StoredDocumentContext
Public ReadOnly Property ContactId As Integer
Public ReadOnly Property OfferNumber As Decimal
Public ReadOnly Property IsNumbered As Boolean
Public ReadOnly Property StandingTerms As StandingInvoiceTerms
Public ReadOnly Property Kind As StoredDocumentKind

Friend Sub New(contactId As Integer, offerNumber As Decimal, numbered As Boolean, kind As StoredDocumentKind)
    ' The four-argument form passes Nothing for the standing terms.
    Me.New(contactId, offerNumber, numbered, kind, Nothing)
End Sub
Friend Sub New(contactId As Integer, offerNumber As Decimal, numbered As Boolean, kind As StoredDocumentKind, standingTerms As StandingInvoiceTerms)
    ' Writes the backing fields of the read-only auto-properties, which are fixed after
    ' construction.
    _ContactId = contactId : _OfferNumber = offerNumber : _IsNumbered = numbered : _Kind = kind : _StandingTerms = standingTerms
End Sub
End Class
