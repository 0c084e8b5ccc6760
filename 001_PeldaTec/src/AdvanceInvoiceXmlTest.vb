' Checks that a prepared advance invoice matches one fixed fictitious test case and that the
' target path lies in a fresh test-run folder. It then builds a prepayment e-invoice: seller,
' buyer and bank details come from the sample snapshot, while number, dates, order reference and
' amounts come from the preparation. The document is serialized in memory first and only then
' copied into a newly created file. Because RequireApproved is Friend, other code in the assembly
' can apply the same gate before doing its own work.
Imports System.IO
Imports WellaRia.FacturX

''' <summary>
''' Creates and validates the first isolated advance invoice XML test.
''' </summary>
Public NotInheritable Class AdvanceInvoiceXmlTest
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Accepts exactly one set of values and throws on any other. Every amount must match, and
    ''' ExpectedServiceDate must be Nothing. The required figures agree with each other: net 300 at
    ''' 19 percent gives tax 57 and gross 357.
    ''' </summary>
    Friend Shared Sub RequireApproved(preparation As AdvanceInvoicePreparation)
        If preparation Is Nothing Then Throw New ArgumentNullException(NameOf(preparation))
        If preparation.Number <> "TEST-ANZAHLUNG-001" OrElse
           preparation.IssueDate <> New Date(2026, 11, 20) OrElse
           preparation.OrderReference <> "TEST-AUFTRAG-001" OrElse
           preparation.Net <> 300D OrElse
           preparation.TaxRate <> 19D OrElse
           preparation.Tax <> 57D OrElse
           preparation.Gross <> 357D OrElse
           preparation.ExpectedServiceDate IsNot Nothing Then
            Throw New InvalidOperationException("Zunaechst nur der erfundene Anzahlungs-Test ueber 300 EUR netto ohne festgelegten Leistungstermin.")
        End If
    End Sub

    ''' <summary>
    ''' Checks run before anything is built, so a rejected preparation or path never produces a
    ''' document or a file.
    ''' </summary>
    Public Shared Sub Write(preparation As AdvanceInvoicePreparation, xmlPath As String)
        RequireApproved(preparation)
        If String.IsNullOrWhiteSpace(xmlPath) Then Throw New InvalidOperationException("XML-Testpfad fehlt.")
        Dim fullPath = Path.GetFullPath(xmlPath)
        Dim directoryPath = Path.GetDirectoryName(fullPath)
        Dim directoryName = Path.GetFileName(directoryPath)
        Dim testId As Guid
        ' The file name must be Number plus ".xml" and must not exist yet. Its folder must exist,
        ' start with "XML-TEST-" or "PDF-TEST-", and end in a GUID written as 32 hex digits. That
        ' folder must sit under Arbeit\Anzahlungen\<Number>. Both prefixes are nine characters
        ' long, so Substring(9) is the GUID part. OrElse short-circuits, so Substring only runs
        ' when a prefix matched.
        If Path.GetFileName(fullPath) <> preparation.Number & ".xml" OrElse
           File.Exists(fullPath) OrElse Not Directory.Exists(directoryPath) OrElse
           Not (directoryName.StartsWith("XML-TEST-", StringComparison.Ordinal) OrElse
                directoryName.StartsWith("PDF-TEST-", StringComparison.Ordinal)) OrElse
           Not Guid.TryParseExact(directoryName.Substring(9), "N", testId) OrElse
           Not Path.GetDirectoryName(directoryPath).EndsWith(Path.DirectorySeparatorChar & Path.Combine("Arbeit", "Anzahlungen", preparation.Number), StringComparison.OrdinalIgnoreCase) Then
            Throw New InvalidOperationException("Neue XML-Datei im eigenen Anzahlungs-Testlauf erforderlich.")
        End If

        Dim sample = InvoiceSnapshot.CreateSample()
        Dim invoice = FacturXInvoice.CreateInvoice(preparation.Number, preparation.IssueDate,
                                                   CurrencyCodes.EUR, "")
        invoice.Type = InvoiceType.PrepaymentInvoice
        invoice.SetSeller(sample.Seller.Name, sample.Seller.PostalCode, sample.Seller.City,
                          sample.Seller.Street, Nothing, CountryCodes.DE, sample.Seller.Id,
                          Nothing, Nothing, Nothing, Nothing, Nothing)
        invoice.SetBuyer(sample.Buyer.Name, sample.Buyer.PostalCode, sample.Buyer.City,
                         sample.Buyer.Street, Nothing, CountryCodes.DE, Nothing,
                         Nothing, Nothing, Nothing, Nothing)
        invoice.AddSellerTaxRegistration(sample.SellerTaxId, TaxRegistrationSchemeID.USTIN)
        invoice.SetSellerContact(sample.Seller.Contact, "", sample.Seller.Email, sample.Seller.Phone, "")
        invoice.SetSellerElectronicAddress(sample.Seller.Email, ElectronicAddressSchemeIdentifiers.EM)
        invoice.SetBuyerElectronicAddress(sample.Buyer.Email, ElectronicAddressSchemeIdentifiers.EM)
        invoice.BusinessProcess = "urn:fdc:peppol.eu:2017:poacc:billing:01:1.0"
        invoice.OrderNo = preparation.OrderReference
        invoice.AddNote("Anzahlungsrechnung ueber eine noch nicht erbrachte Leistung. Leistungstermin noch nicht festgelegt.", Nothing, Nothing)
        invoice.AddNote("FREI ERFUNDENER TESTFALL - nicht buchen, bezahlen oder versenden.", Nothing, Nothing)
        ' No service date is fixed, so the buyer's address is given as the intended place of
        ' service, and the note below states this.
        invoice.ShipTo = New Party() With {
            .Name = sample.Buyer.Name,
            .Street = sample.Buyer.Street,
            .Postcode = sample.Buyer.PostalCode,
            .City = sample.Buyer.City,
            .Country = CountryCodes.DE
        }
        invoice.AddNote("Vorgesehener Leistungsort im erfundenen Testfall: Anschrift des Testkunden.", Nothing, Nothing)
        ' A single line with quantity 1 at the net price, so the line total equals Net and matches
        ' the tax breakdown below (basis 300, tax 57).
        invoice.AddTradeLineItem("Anzahlung auf geplante Servereinrichtung (TEST)", preparation.Net,
                                 QuantityCodes.C62, preparation.Description, Nothing, Nothing, 1D, Nothing,
                                 TaxTypes.VAT, TaxCategoryCodes.S, preparation.TaxRate, Nothing, Nothing,
                                 "", "", "", Nothing, "", "", Nothing, Nothing, Nothing)
        invoice.AddApplicableTradeTax(preparation.Net, preparation.TaxRate, preparation.Tax,
                                      TaxTypes.VAT, TaxCategoryCodes.S, Nothing, Nothing, Nothing, Nothing)
        invoice.SetPaymentMeans(PaymentMeansTypeCodes.Item58_SEPACreditTransfer,
                                "TEST - nicht bezahlen.", Nothing, Nothing)
        For Each account In sample.BankAccounts
            invoice.AddCreditorFinancialAccount(account.Iban, account.Bic, Nothing, Nothing, Nothing, account.AccountName)
        Next
        ' The payment due date is eight days after the issue date.
        invoice.AddTradePaymentTerms("Anzahlung angefordert; noch kein Zahlungseingang. TEST - nicht bezahlen.", preparation.IssueDate.AddDays(8),
                                     Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        ' Nothing has been paid yet, so prepaid is 0 and the amount due equals Gross. Charges and
        ' allowances are 0, so the tax basis equals Net.
        invoice.SetTotals(preparation.Net, 0D, 0D, preparation.Net, preparation.Tax, preparation.Gross, 0D, preparation.Gross, Nothing)
        ' Serializing to memory first means a failing Save leaves no partial file.
        ' FileMode.CreateNew throws instead of overwriting if the file appeared after the earlier
        ' existence check.
        Using ms = New MemoryStream()
            invoice.Save(ms, ZUGFeRDVersion.Version25, Profile.Basic, ZUGFeRDFormats.CII, Nothing)
            Using fs = New FileStream(fullPath, FileMode.CreateNew, FileAccess.Write, FileShare.None)
                ms.WriteTo(fs)
            End Using
        End Using
    End Sub
End Class
