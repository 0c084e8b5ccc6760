Imports System.Globalization

''' <summary>
''' Builds the invoice snapshot of a stored monthly standing invoice and writes its XML.
''' </summary>
Public NotInheritable Class StandingInvoiceXmlTest
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Maps the standing offer or invoice with the general defaults. The billing period is the
    ''' first billing month of the terms, and the payment terms name the rule and the agreed first
    ''' due date. An unnumbered draft carries the number DAUER-ENTWURF-A plus the offer number.
    ''' </summary>
    Friend Shared Function CreateSnapshot(data As RenverelInvoiceData, defaults As RenverelInvoiceMappingOptions, context As StoredDocumentContext, terms As StandingInvoiceTerms, numbered As Boolean) As InvoiceSnapshot
        If data Is Nothing OrElse data.Rows Is Nothing OrElse data.Rows.Rows.Count = 0 OrElse defaults Is Nothing OrElse defaults.InvoiceNumber <> 0 OrElse
           context Is Nothing OrElse context.Kind <> StoredDocumentKind.Standing OrElse terms Is Nothing OrElse
           Not StandingInvoiceTermsStorage.Same(terms, context.StandingTerms) OrElse
           If(numbered, data.InvoiceNumber <= 0, data.InvoiceNumber <> 0) Then
            Throw New InvalidOperationException("Gespeicherte Dauerrechnungsdaten und allgemeine Vorgaben erforderlich.")
        End If
        DocumentKindStorage.RequireKey(context.ContactId, context.OfferNumber)
        terms.RequireMatchingCalculatedDueDate()
        ' Every row must belong to the stored offer and customer and carry the expected number.
        If data.Rows.AsEnumerable().Any(Function(row) row.IsNull("ANR") OrElse row.IsNull("KontaktID") OrElse
                Convert.ToDecimal(row("ANR")) <> context.OfferNumber OrElse Convert.ToInt32(row("KontaktID")) <> context.ContactId OrElse
                If(row.IsNull("RENR"), 0L, Convert.ToInt64(row("RENR"))) <> data.InvoiceNumber) Then
            Throw New InvalidOperationException("Dauerrechnungsdaten und gespeicherte Belegart gehören nicht zusammen.")
        End If

        Dim options As New RenverelInvoiceMappingOptions With {
            .InvoiceNumber = If(numbered, data.InvoiceNumber, 0L),
            .BusinessMappingConfirmed = defaults.BusinessMappingConfirmed,
            .Seller = defaults.Seller,
            .SellerTaxId = defaults.SellerTaxId,
            .SellerTaxIdScheme = defaults.SellerTaxIdScheme,
            .PaymentTerms = defaults.PaymentTerms,
            .PaymentDays = defaults.PaymentDays,
            .BuyerCountryWhenMissing = defaults.BuyerCountryWhenMissing,
            .BillingPeriodStart = terms.FirstPeriodStart,
            .BillingPeriodEnd = terms.FirstPeriodEnd
        }
        options.BankAccounts.AddRange(defaults.BankAccounts)
        options.ReportNotes.AddRange(defaults.ReportNotes)
        Dim mapper As New RenverelInvoiceMapper()
        Dim snapshot = If(numbered, mapper.CreateNumberedStandingTest(data, options), mapper.CreateUnnumberedStandingTest(data, options))
        Dim offer = "A" & context.OfferNumber.ToString(CultureInfo.InvariantCulture)
        If Not numbered Then snapshot.Number = "DAUER-ENTWURF-" & offer
        ' The due date of the XML is the issue date plus PaymentDays, so the days are counted to
        ' the agreed first due date.
        snapshot.PaymentDays = (terms.FirstAgreedDueDate - snapshot.IssueDate.Date).Days
        snapshot.PaymentTerms = If(String.IsNullOrWhiteSpace(terms.PaymentRule), "", terms.PaymentRule.Trim() & " ") &
            "Erste Fälligkeit: " & terms.FirstAgreedDueDate.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture) & "."
        snapshot.Notes.Insert(0, "Monatliche Dauerrechnung zu Angebot " & offer & ", erster Abrechnungszeitraum " &
            terms.FirstPeriodStart.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture) & " bis " &
            terms.FirstPeriodEnd.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture) & ".")
        Return snapshot
    End Function

    ''' <summary>
    ''' Writes the XML of a numbered standing invoice from its stored terms. The Factur-X licence
    ''' must be set before.
    ''' </summary>
    Public Shared Sub WriteStored(source As RenverelInvoiceData, defaults As RenverelInvoiceMappingOptions, context As StoredDocumentContext, xmlPath As String)
        If context Is Nothing OrElse Not context.IsNumbered Then Throw New InvalidOperationException("Nur eine nummerierte Dauerrechnung erhält eine Rechnungs-XML.")
        If String.IsNullOrWhiteSpace(xmlPath) OrElse IO.File.Exists(xmlPath) Then Throw New InvalidOperationException("Neue XML-Datei erforderlich.")
        Dim snapshot = CreateSnapshot(source, defaults, context, context.StandingTerms, True)
        Call New FacturXInvoiceWriter().Write(snapshot, xmlPath)
    End Sub
End Class
