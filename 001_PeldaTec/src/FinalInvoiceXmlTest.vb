' Builds a final-invoice XML file from a prepared final invoice plus an invoice snapshot that
' supplies parties, notes, bank accounts, terms and lines. Write wraps one source into one-element
' arrays for WriteMultiple. WriteMultiple recomputes the preparation from paid invoices, rejects
' any difference, replaces the snapshot's lines with one full-service line, and hands off to
' WriteChecked. WriteForOffer takes both the preparation and the snapshot from selection data
' instead. WriteChecked writes only a new file in a fresh GUID-named test folder, and it
' serializes the whole invoice in memory before creating that file.
Imports WellaRia.FacturX

Public NotInheritable Class FinalInvoiceXmlTest
    Private Sub New()
    End Sub

    Public Shared Sub Write(preparation As FinalInvoicePreparation, source As RenverelInvoiceData,
        defaults As RenverelInvoiceMappingOptions, context As StoredDocumentContext,
        xmlPath As String)
        ' The array literals become one-element lists, so a single invoice goes through the same
        ' verification as several.
        WriteMultiple(preparation, {source}, defaults, {context}, xmlPath)
    End Sub

    Public Shared Sub WriteMultiple(preparation As FinalInvoicePreparation,
        sources As IList(Of RenverelInvoiceData), defaults As RenverelInvoiceMappingOptions,
        contexts As IList(Of StoredDocumentContext), xmlPath As String)
        ' Only a preparation whose advance is actually marked as paid may continue; one built on
        ' an assumed payment is refused.
        If preparation Is Nothing OrElse preparation.UsesTestPaymentAssumption Then _
            Throw New InvalidOperationException("Schlussrechnungs-Test benötigt eine als bezahlt markierte Anzahlung.")

        ' The recomputation reuses the caller's net amount and issue date, so any mismatch below
        ' can only come from changed paid-invoice data.
        Dim verifiedPreparation = FinalInvoicePreparation.CreateFromPaidInvoices(
            sources, defaults, contexts, preparation.Net, preparation.IssueDate)
        ' Number, advance number, prepaid sum, due amount and reference note must all match the
        ' recomputed values; otherwise nothing is written.
        If Not (preparation.Number = verifiedPreparation.Number AndAlso
                preparation.AdvanceInvoiceNumber = verifiedPreparation.AdvanceInvoiceNumber AndAlso
                preparation.TotalPrepaidAmount = verifiedPreparation.TotalPrepaidAmount AndAlso
                preparation.DuePayableAmount = verifiedPreparation.DuePayableAmount) OrElse
                preparation.AdvanceReferenceNote <> verifiedPreparation.AdvanceReferenceNote Then _
            Throw New InvalidOperationException("Anzahlungszuordnung wurde geändert.")

        ' Only the first source and context feed the snapshot, which supplies parties, bank
        ' accounts and terms; its own lines are discarded next.
        Dim advanceSnapshot = NumberedAdvancePdfTest.CreateGeneralSnapshot(sources(0),
            defaults, contexts(0))
        advanceSnapshot.Lines.Clear()
        ' A single line of quantity 1 at the preparation's net price keeps the line total equal to
        ' the net amount later passed to SetTotals.
        advanceSnapshot.Lines.Add(New InvoiceLine With {
            .Name = "Gesamtleistung Webprogrammierung (Schlussrechnungs-TEST)",
            .Description = "Vollständige Testleistung; Anzahlung separat als bereits gezahlt.",
            .UnitPrice = preparation.Net,
            .Quantity = 1D,
            .TaxRate = preparation.TaxRate})
        WriteChecked(preparation, advanceSnapshot, xmlPath, preparation.Number)
    End Sub

    Friend Shared Sub WriteForOffer(data As FinalInvoiceSelectionData,
        selected As IList(Of Long), xmlPath As String)
        Dim preparation = data.Prepare(selected)
        Dim advanceSnapshot = data.FullSnapshot
        ' An unnumbered preparation uses "A" plus the offer number as the folder leaf; for
        ' example, offer 42 requires a path under Arbeit\Schlussrechnungen\A42.
        WriteChecked(preparation, advanceSnapshot, xmlPath,
            If(preparation.IsNumbered, preparation.Number,
                "A" & preparation.OfferNumber.ToString(Globalization.CultureInfo.InvariantCulture)))
    End Sub

    Private Shared Sub WriteChecked(preparation As FinalInvoicePreparation,
        advance As InvoiceSnapshot, xmlPath As String, rootLeaf As String)
        Dim target = IO.Path.GetFullPath(xmlPath)
        Dim directory = IO.Path.GetDirectoryName(target)
        Dim folder = IO.Path.GetFileName(directory)
        Dim documentId As Guid
        ' Both prefixes are nine characters long, so Substring(9) leaves the part that must parse
        ' as a 32-hex-digit GUID. The file must be named after the preparation number, must not
        ' exist yet, and its folder must already exist.
        Dim isExactPeer = IO.Path.GetFileName(target) = preparation.Number & ".xml" AndAlso
            Not IO.File.Exists(target) AndAlso IO.Directory.Exists(directory) AndAlso
            (folder.StartsWith("XML-TEST-", StringComparison.Ordinal) OrElse
                folder.StartsWith("PDF-TEST-", StringComparison.Ordinal)) AndAlso
            Guid.TryParseExact(folder.Substring(9), "N", documentId)
        ' The folder's parent must end in Arbeit\Schlussrechnungen\ plus the root leaf, compared
        ' case-insensitively.
        If Not isExactPeer OrElse Not IO.Path.GetDirectoryName(directory).EndsWith(
                IO.Path.DirectorySeparatorChar & IO.Path.Combine("Arbeit", "Schlussrechnungen", rootLeaf),
                StringComparison.OrdinalIgnoreCase) Then _
            Throw New InvalidOperationException("Eigener Schlussrechnungs-XML-Testordner erforderlich; vorhandene Dateien bleiben unverändert.")

        Dim invoice = FacturXInvoice.CreateInvoice(preparation.Number, preparation.IssueDate,
            CurrencyCodes.EUR)
        invoice.Type = InvoiceType.FinalInvoice
        invoice.SetSeller(advance.Seller.Name, advance.Seller.PostalCode, advance.Seller.City,
            advance.Seller.Street, advance.Seller.AdditionalAddress, CountryCodes.DE, advance.Seller.Id)
        invoice.SetBuyer(advance.Buyer.Name, advance.Buyer.PostalCode, advance.Buyer.City,
            advance.Buyer.Street, advance.Buyer.AdditionalAddress, CountryCodes.DE, advance.Buyer.Id)
        ' The scheme is parsed by enum member name from the snapshot's string, and an unknown name
        ' throws.
        invoice.AddSellerTaxRegistration(advance.SellerTaxId, CType([Enum].Parse(
            GetType(TaxRegistrationSchemeID), advance.SellerTaxIdScheme), TaxRegistrationSchemeID))
        invoice.SetSellerContact(advance.Seller.Contact, , advance.Seller.Email,
            advance.Seller.Phone)
        If Not String.IsNullOrWhiteSpace(advance.Seller.Email) Then _
            invoice.SetSellerElectronicAddress(advance.Seller.Email,
                ElectronicAddressSchemeIdentifiers.BusinessemailURIcurrentlyEmailaddressSEulnofrfc4812)
        If Not String.IsNullOrWhiteSpace(advance.Buyer.Email) Then _
            invoice.SetBuyerElectronicAddress(advance.Buyer.Email,
                ElectronicAddressSchemeIdentifiers.BusinessemailURIcurrentlyEmailaddressSEulnofrfc4812)
        invoice.BusinessProcess = "urn:fdc:peppol.eu:2017:poacc:billing:01:1.0"
        ' Each advance invoice is referenced by its number and issue date.
        For Each advanceInvoice In preparation.Advances
            invoice.AddInvoiceReferencedDocument(advanceInvoice.Number,
                advanceInvoice.IssueDate, Nothing)
        Next
        invoice.AddNote("Schlussrechnung zu Angebot A" &
            preparation.OfferNumber.ToString(Globalization.CultureInfo.InvariantCulture) & ".")
        invoice.AddNote(preparation.AdvanceReferenceNote)
        ' Unnumbered test output gets warning notes instead of the snapshot's notes and delivery
        ' date.
        If Not preparation.IsNumbered Then _
            invoice.AddNote("TESTDATENBANK - technischer XML-Test; keine Rechnungsnummer vergeben. Nicht buchen, bezahlen oder versenden.")
        If Not preparation.IsNumbered Then _
            invoice.AddNote("Vollständige Testleistung: " & preparation.Net.ToString(
                "N2", Globalization.CultureInfo.GetCultureInfo("de-DE")) &
                " EUR netto. Tatsächliches Leistungsdatum noch nicht festgelegt.")
        invoice.ShipTo = New Party With {.Name = advance.Buyer.Name}
        If preparation.IsNumbered Then
            For Each note In advance.Notes
                invoice.AddNote(note)
            Next
            ' A billing period is set only when both ends are present, and its end becomes the
            ' delivery date; otherwise the service date is used, falling back to the issue date.
            If advance.BillingPeriodStart.HasValue AndAlso advance.BillingPeriodEnd.HasValue Then
                invoice.SetBillingPeriod(advance.BillingPeriodStart, advance.BillingPeriodEnd)
                invoice.ActualDeliveryDate = advance.BillingPeriodEnd.Value
            Else
                invoice.ActualDeliveryDate = If(advance.ServiceDate, advance.IssueDate)
            End If
        End If
        For Each line In advance.Lines
            ' The unit code is parsed by enum name, and every line is taxed as standard-rate VAT
            ' at its own rate.
            invoice.AddTradeLineItem(line.Name, line.UnitPrice,
                CType([Enum].Parse(GetType(QuantityCodes), line.UnitCode), QuantityCodes),
                line.Description, Nothing, Nothing, line.Quantity, Nothing,
                TaxTypes.VAT, TaxCategoryCodes.S, line.TaxRate)
        Next
        ' The single tax breakdown comes from the preparation's totals rather than being summed
        ' from the lines.
        invoice.AddApplicableTradeTax(preparation.Net, preparation.TaxRate, preparation.Tax,
            TaxTypes.VAT, TaxCategoryCodes.S)
        invoice.SetPaymentMeans(PaymentMeansTypeCodes.SEPACreditTransfer,
            If(preparation.IsNumbered, advance.PaymentTerms,
            "TEST - keine Zahlungsaufforderung."))
        For Each bankAccount In advance.BankAccounts
            invoice.AddCreditorFinancialAccount(bankAccount.Iban, bankAccount.Bic,
                Nothing, Nothing, Nothing, bankAccount.AccountName)
        Next
        ' The due date is the issue date plus the snapshot's payment days.
        invoice.AddTradePaymentTerms(
            If(preparation.IsNumbered, advance.PaymentTerms,
            "TEST - nicht bezahlen. Restbetrag nach Abzug der bezahlten Anzahlung."),
            preparation.IssueDate.AddDays(advance.PaymentDays))
        ' Allowance and charge totals are zero; the prepaid and due amounts come straight from the
        ' verified preparation.
        invoice.SetTotals(preparation.Net, 0D, 0D, preparation.Net, preparation.Tax,
            preparation.Gross, preparation.TotalPrepaidAmount, preparation.DuePayableAmount)
        ' Saving to memory first means a serialization failure creates no file. CreateNew with
        ' FileShare.None then throws if the file appeared after the earlier existence check.
        Using content As New IO.MemoryStream()
            invoice.Save(content)
            Using output As New IO.FileStream(target, IO.FileMode.CreateNew,
                    IO.FileAccess.Write, IO.FileShare.None)
                content.WriteTo(output)
            End Using
        End Using
    End Sub
End Class
