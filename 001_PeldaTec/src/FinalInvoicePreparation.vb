' Derives the figures for a final invoice that deducts one or more numbered, paid advance invoices
' from the full service amount. Each public or friend factory validates the inputs for its own
' scenario and then hands over to CreateChecked. CreateChecked validates every advance, builds its
' snapshot through NumberedAdvancePdfTest.CreateGeneralSnapshot, runs the private constructor to
' compute totals, and finally rejects overpayment or totals that do not reconcile. The resulting
' object exposes only read-only properties. Its number depends on the path: an assigned invoice
' number yields an "R" number, and every other path yields a test number built from the offer
' number.
Imports System.Globalization

''' <summary>
''' Read-only link between a numbered advance invoice and its later final invoice.
''' </summary>
Public NotInheritable Class FinalInvoicePreparation
    ''' <summary>
    ''' 380 is the UNTDID 1001 type code for a commercial invoice.
    ''' </summary>
    Public Const InvoiceTypeCode As Integer = 380

    ''' <summary>
    ''' True only when a positive invoice number was passed, which happens only through
    ''' CreateForNumbered.
    ''' </summary>
    Public ReadOnly Property IsNumbered As Boolean
    Public ReadOnly Property Number As String
    Public ReadOnly Property IssueDate As Date
    Public ReadOnly Property OfferNumber As Decimal
    Public ReadOnly Property ContactId As Integer
    Public ReadOnly Property BuyerName As String
    ''' <summary>
    ''' Holds the advances in the same order as the sources passed in.
    ''' </summary>
    Public ReadOnly Property Advances As Collections.ObjectModel.ReadOnlyCollection(Of FinalInvoiceAdvance)
    ''' <summary>
    ''' Taken from the first advance only. Later advances appear only in Advances and in
    ''' AdvanceReferenceNote.
    ''' </summary>
    Public ReadOnly Property AdvanceInvoiceNumber As String
    Public ReadOnly Property AdvanceInvoiceDate As Date
    Public ReadOnly Property Net As Decimal
    Public ReadOnly Property TaxRate As Decimal
    Public ReadOnly Property Tax As Decimal
    Public ReadOnly Property Gross As Decimal
    Public ReadOnly Property AdvanceNet As Decimal
    Public ReadOnly Property AdvanceTax As Decimal
    ''' <summary>
    ''' The sum of the gross amounts of all deducted advances.
    ''' </summary>
    Public ReadOnly Property TotalPrepaidAmount As Decimal
    Public ReadOnly Property DuePayableAmount As Decimal
    Public ReadOnly Property RemainingNet As Decimal
    Public ReadOnly Property RemainingTax As Decimal
    ''' <summary>
    ''' True only for the path through CreateTest, where the paid status of the advance is assumed
    ''' rather than read.
    ''' </summary>
    Public ReadOnly Property UsesTestPaymentAssumption As Boolean
    Public ReadOnly Property AdvanceReferenceNote As String

    ''' <summary>
    ''' Relies on CreateChecked having ensured that both lists are non-empty and of equal length.
    ''' Example with one advance of 300/57/357 and totalNet 1000: tax 190, gross 1190, due 833,
    ''' remaining net 700, remaining tax 133.
    ''' </summary>
    Private Sub New(snapshots As IList(Of InvoiceSnapshot), contexts As IList(Of StoredDocumentContext),
                    totalNet As Decimal, documentDate As Date, assumption As Boolean,
                    Optional finalOfferNumber As Decimal = 0D, Optional assignedNumber As Long = 0)
        Dim mappedAdvances = New List(Of FinalInvoiceAdvance)()
        Dim notes = New List(Of String)()
        For index = 0 To snapshots.Count - 1
            Dim advance = New FinalInvoiceAdvance(snapshots(index), contexts(index))
            mappedAdvances.Add(advance)
            notes.Add(advance.ReferenceNote)
            _AdvanceNet += advance.Net
            _AdvanceTax += advance.Tax
            _TotalPrepaidAmount += advance.Gross
        Next
        _Advances = mappedAdvances.AsReadOnly()
        ' An explicit offer number from the offer-based factories wins. Otherwise the first
        ' advance's offer number is used.
        _OfferNumber = If(finalOfferNumber > 0D, finalOfferNumber, contexts(0).OfferNumber)
        _IsNumbered = assignedNumber > 0L
        _Number = If(IsNumbered, "R" & assignedNumber.ToString(CultureInfo.InvariantCulture),
                     "TEST-SCHLUSS-A" & OfferNumber.ToString(CultureInfo.InvariantCulture))
        _IssueDate = documentDate.Date
        _ContactId = contexts(0).ContactId
        _BuyerName = snapshots(0).Buyer.Name
        _AdvanceInvoiceNumber = Advances(0).Number
        _AdvanceInvoiceDate = Advances(0).IssueDate
        _Net = totalNet
        _TaxRate = 19D
        ' AwayFromZero settles exact midpoints upward in magnitude. For example, net 1.50 gives
        ' 0.285, which becomes 0.29, whereas banker's rounding would give 0.28.
        _Tax = Decimal.Round(Net * TaxRate / 100D, 2, MidpointRounding.AwayFromZero)
        _Gross = Net + Tax
        ' Due is computed from the advances' gross totals, while the remaining figures use their
        ' net and tax. CreateChecked later requires the two views to agree.
        _DuePayableAmount = Gross - TotalPrepaidAmount
        _RemainingNet = Net - AdvanceNet
        _RemainingTax = Tax - AdvanceTax
        _UsesTestPaymentAssumption = assumption
        ' Joins one reference note per advance, in input order, separated by the platform newline.
        _AdvanceReferenceNote = String.Join(Environment.NewLine, notes)
    End Sub

    ''' <summary>
    ''' Requires the explicit flag and one hard-coded combination of invoice, contact and offer. It
    ''' then passes assumption True, so CreateChecked skips the paid-status check.
    ''' </summary>
    Public Shared Function CreateTest(source As RenverelInvoiceData, defaults As RenverelInvoiceMappingOptions,
                                      context As StoredDocumentContext, totalNet As Decimal,
                                      documentDate As Date, assumeFullyPaidForLocalTest As Boolean) As FinalInvoicePreparation
        If Not assumeFullyPaidForLocalTest Then
            Throw New InvalidOperationException("Ausdrückliche lokale Testannahme einer bezahlten Anzahlung erforderlich.")
        End If
        ' Deliberate controlled exception: this assumption is only valid for
        ' the original temporary R26110889 test payment from customer 1100.
        If source Is Nothing OrElse source.InvoiceNumber <> 26110889L OrElse context Is Nothing OrElse context.ContactId <> 1100 OrElse context.OfferNumber <> 26000970D Then
            Throw New InvalidOperationException("Zahlungsannahme nur im ursprünglichen Test R26110889 erlaubt.")
        End If
        Return CreateChecked(New RenverelInvoiceData() {source}, defaults, New StoredDocumentContext() {context}, totalNet, documentDate, True)
    End Function

    ''' <summary>
    ''' Wraps a single advance and its context into one-element arrays for the list-based path.
    ''' </summary>
    Public Shared Function CreateFromPaidInvoice(source As RenverelInvoiceData, defaults As RenverelInvoiceMappingOptions,
                                                 context As StoredDocumentContext, totalNet As Decimal,
                                                 documentDate As Date) As FinalInvoicePreparation
        Return CreateFromPaidInvoices(New RenverelInvoiceData() {source}, defaults, New StoredDocumentContext() {context},
                                      totalNet, documentDate)
    End Function

    ''' <summary>
    ''' The regular path. Payment status is enforced, and the total net comes from the caller.
    ''' </summary>
    Public Shared Function CreateFromPaidInvoices(sources As IList(Of RenverelInvoiceData), defaults As RenverelInvoiceMappingOptions,
                                                  contexts As IList(Of StoredDocumentContext), totalNet As Decimal,
                                                  documentDate As Date) As FinalInvoicePreparation
        Return CreateChecked(sources, defaults, contexts, totalNet, documentDate, False)
    End Function

    ''' <summary>
    ''' Takes the total net from an unnumbered standard offer instead of from the caller. The
    ''' advances must belong to the offer's contact, and the offer number is passed on, so the test
    ''' number is built from it.
    ''' </summary>
    Public Shared Function CreateForOffer(offer As RenverelInvoiceData, offerContext As StoredDocumentContext,
                                          defaults As RenverelInvoiceMappingOptions,
                                          sources As IList(Of RenverelInvoiceData), contexts As IList(Of StoredDocumentContext),
                                          documentDate As Date) As FinalInvoicePreparation
        If offer Is Nothing OrElse offer.InvoiceNumber <> 0L OrElse offer.Rows Is Nothing OrElse
           offer.Rows.Rows.Count = 0 OrElse offerContext Is Nothing OrElse offerContext.Kind <> StoredDocumentKind.Standard OrElse
           offerContext.IsNumbered Then
            Throw New InvalidOperationException("Unnummeriertes Standardangebot für die vollständige Leistung erforderlich.")
        End If
        ' Every offer row must still carry the offer's number and contact. RENR must be null or 0,
        ' meaning no invoice number has been assigned to the row yet.
        For Each row As DataRow In offer.Rows.Rows
            If (Convert.ToDecimal(row("ANR")) <> offerContext.OfferNumber OrElse
                Convert.ToInt32(row("KontaktID")) <> offerContext.ContactId) OrElse
               (Not row.IsNull("RENR") AndAlso Convert.ToDecimal(row("RENR")) <> 0D) Then
                Throw New InvalidOperationException("Gesamtangebot wurde geändert oder bereits nummeriert.")
            End If
        Next
        If contexts Is Nothing OrElse contexts.Count = 0 OrElse contexts(0) Is Nothing OrElse
           contexts(0).ContactId <> offerContext.ContactId Then
            Throw New InvalidOperationException("Anzahlungen müssen zum Kunden der Schlussrechnung gehören.")
        End If
        ' Reuses the advance mapper only to price the offer lines. Every line must be positive and
        ' taxed at 19 percent before its Net becomes the total.
        Dim advance = New RenverelInvoiceMapper().CreateUnnumberedAdvanceTest(offer, defaults)
        For Each line In advance.Lines
            If line.Quantity <= 0D OrElse line.UnitPrice <= 0D OrElse line.TaxRate <> 19D Then
                Throw New InvalidOperationException("Gesamtleistung positiv und mit 19 Prozent erfassen; keine negative Anzahlungsposition.")
            End If
        Next
        Return CreateChecked(sources, defaults, contexts, advance.Net, documentDate, False, offerContext.OfferNumber)
    End Function

    ''' <summary>
    ''' Used for a standard invoice that already carries a number. The full snapshot's number must
    ''' be "R" followed by that number. Net and issue date come from the snapshot, and the assigned
    ''' number makes the result numbered.
    ''' </summary>
    Friend Shared Function CreateForNumbered(data As RenverelInvoiceData, context As StoredDocumentContext,
                                             full As InvoiceSnapshot, defaults As RenverelInvoiceMappingOptions,
                                             sources As IList(Of RenverelInvoiceData), contexts As IList(Of StoredDocumentContext)) As FinalInvoicePreparation
        If data Is Nothing OrElse context Is Nothing OrElse full Is Nothing OrElse
           Not context.IsNumbered OrElse context.Kind <> StoredDocumentKind.Standard OrElse data.InvoiceNumber <= 0L OrElse
           full.Number <> "R" & data.InvoiceNumber.ToString(CultureInfo.InvariantCulture) Then
            Throw New InvalidOperationException("Nummerierte Schlussrechnung erforderlich.")
        End If
        ' Every row must still match the context's offer and contact and carry this invoice's own
        ' number.
        For Each row As DataRow In data.Rows.Rows
            If (Convert.ToDecimal(row("ANR")) <> context.OfferNumber OrElse
                Convert.ToInt32(row("KontaktID")) <> context.ContactId) OrElse
               Convert.ToInt64(row("RENR")) <> data.InvoiceNumber Then
                Throw New InvalidOperationException("Schlussrechnungsdaten wurden geaendert.")
            End If
        Next
        For Each line In full.Lines
            If line.Quantity <= 0D OrElse line.UnitPrice <= 0D OrElse line.TaxRate <> 19D Then
                Throw New InvalidOperationException("Gesamtleistung positiv und mit 19 Prozent erforderlich.")
            End If
        Next
        ' Only the first advance's contact is compared here. CreateChecked then requires every
        ' other advance to match the first.
        If contexts Is Nothing OrElse contexts.Count = 0 OrElse contexts(0).ContactId <> context.ContactId Then
            Throw New InvalidOperationException("Anzahlungen gehoeren nicht zum Kunden.")
        End If
        Return CreateChecked(sources, defaults, contexts, full.Net, full.IssueDate, False, context.OfferNumber, data.InvoiceNumber)
    End Function

    ''' <summary>
    ''' Checks run in order: list shape, then amount, then date, then each advance, then the
    ''' computed totals. Any failure throws InvalidOperationException and returns no object.
    ''' </summary>
    Private Shared Function CreateChecked(sources As IList(Of RenverelInvoiceData), defaults As RenverelInvoiceMappingOptions,
                                          contexts As IList(Of StoredDocumentContext), totalNet As Decimal,
                                          documentDate As Date, assumption As Boolean,
                                          Optional finalOfferNumber As Decimal = 0D,
                                          Optional assignedNumber As Long = 0L) As FinalInvoicePreparation
        If sources Is Nothing OrElse contexts Is Nothing OrElse sources.Count = 0 OrElse sources.Count <> contexts.Count Then
            Throw New InvalidOperationException("Eindeutige Liste von Anzahlungen und Belegarten erforderlich.")
        End If
        ' Allows amounts above 0 up to 1,000,000 with at most two decimals. 12.345 fails because
        ' rounding it to two places changes the value.
        If totalNet <= 0D OrElse totalNet > 1000000D OrElse Decimal.Round(totalNet, 2) <> totalNet Then
            Throw New InvalidOperationException("Vollständiger Netto-Leistungsbetrag mit höchstens zwei Nachkommastellen erforderlich.")
        End If
        ' The date may be today or in the past, but not MinValue.
        If documentDate = Date.MinValue OrElse documentDate.Date > Date.Today Then
            Throw New InvalidOperationException("Schlussrechnungsdatum ist ungültig.")
        End If
        Dim snapshots = New List(Of InvoiceSnapshot)()
        ' Adding the same invoice number twice returns False, so one advance cannot be deducted
        ' twice.
        Dim uniqueNumbers = New HashSet(Of Long)()
        For index = 0 To sources.Count - 1
            Dim source = sources(index)
            Dim context = contexts(index)
            If source Is Nothing OrElse source.InvoiceNumber <= 0L OrElse context Is Nothing OrElse
               Not context.IsNumbered OrElse context.Kind <> StoredDocumentKind.Advance Then
                Throw New InvalidOperationException("Nummerierte gespeicherte Belegart Anzahlung erforderlich.")
            End If
            If Not uniqueNumbers.Add(source.InvoiceNumber) Then
                Throw New InvalidOperationException("Eine Anzahlungsrechnung darf nicht doppelt abgezogen werden.")
            End If
            If context.ContactId <> contexts(0).ContactId Then
                Throw New InvalidOperationException("Alle Anzahlungen müssen zum selben Kunden gehören.")
            End If
            If source.Rows Is Nothing OrElse source.Rows.Rows.Count = 0 Then
                Throw New InvalidOperationException("Anzahlungspositionen fehlen.")
            End If
            ' Unless payment is assumed, the column must exist and every row must be True. A null
            ' value counts as unpaid.
            If Not assumption Then
                If Not source.Rows.Columns.Contains("Bezahlt") Then Throw New InvalidOperationException("Zahlungsstatus fehlt.")
                For Each row As DataRow In source.Rows.Rows
                    If row.IsNull("Bezahlt") OrElse Not Convert.ToBoolean(row("Bezahlt")) Then Throw New InvalidOperationException("Eine Anzahlung ist nicht vollständig als bezahlt markiert. Kein Abzug.")
                Next
            End If
            Dim snapshot = NumberedAdvancePdfTest.CreateGeneralSnapshot(source, defaults, context)
            ' The final invoice may not be dated before any of its advances.
            If documentDate.Date < snapshot.IssueDate.Date Then
                Throw New InvalidOperationException("Schlussrechnung darf nicht vor einer zugeordneten Anzahlung liegen.")
            End If
            For Each line In snapshot.Lines
                If line.TaxRate <> 19D Then
                    Throw New InvalidOperationException("Erster Schlussrechnungs-Test unterstützt nur 19 Prozent Umsatzsteuer.")
                End If
            Next
            ' Every snapshot's buyer must match the first snapshot's buyer.
            If snapshots.Count > 0 AndAlso snapshot.Buyer.Id <> snapshots(0).Buyer.Id Then Throw New InvalidOperationException("Abweichender Rechnungsempfänger.")
            snapshots.Add(snapshot)
        Next
        Dim preparation = New FinalInvoicePreparation(snapshots, contexts, totalNet, documentDate, assumption,
                                                      finalOfferNumber, assignedNumber)
        ' Rejects any case where the advances exceed the final amounts, whether in gross, net, tax
        ' or amount due.
        If preparation.TotalPrepaidAmount > preparation.Gross OrElse preparation.RemainingNet < 0D OrElse
           preparation.RemainingTax < 0D OrElse preparation.DuePayableAmount < 0D Then
            Throw New InvalidOperationException("Überzahlungen benötigen eine eigene Zuordnung. Keine automatische Korrekturrechnung.")
        End If
        ' Holds only if every advance's gross equals its net plus tax. For example, an advance of
        ' 300/57 with gross 357.01 would make the amount due differ by 0.01.
        If preparation.RemainingNet + preparation.RemainingTax <> preparation.DuePayableAmount Then
            Throw New InvalidOperationException("Schlussrechnungssummen stimmen nicht überein.")
        End If
        Return preparation
    End Function
End Class
