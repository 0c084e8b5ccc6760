' Builds Factur-X XML from an InvoiceSnapshot, either as an ordinary invoice or as one of a few
' tightly checked advance-payment and correction test cases. Each entry point validates its
' snapshot, and most also resolve the target through PartialTestXmlTarget, before calling
' WriteCore. WriteCore repeats a gate chosen by its flags, then maps parties, notes, lines,
' per-rate VAT sums, payment data and totals onto the library's invoice object. It saves only as
' its final step, so every check in this class runs before a file is written. Correction snapshots
' hold negative prices, which WriteCore flips when it writes credit notes.
Imports WellaRia.FacturX
Imports System.IO

Public Class FacturXInvoiceWriter

    ''' <summary>
    ''' Entry point for ordinary invoices: advance-test data is refused here, so it can only be
    ''' written through the dedicated advance methods. A Nothing snapshot passes both checks and is
    ''' then rejected by WriteCore.
    ''' </summary>
    Public Sub Write(snapshot As InvoiceSnapshot, xmlPath As String)
        If snapshot IsNot Nothing AndAlso snapshot.HasNumberedAdvanceTestIdentity Then
            Throw New InvalidOperationException("Nummerierte Anzahlung darf nicht als normale Rechnung exportiert werden.")
        End If
        ' Catches unnumbered advance tests by their number prefix, since those do not carry the
        ' numbered-advance identity flag checked above.
        If snapshot IsNot Nothing AndAlso snapshot.Number IsNot Nothing AndAlso snapshot.Number.StartsWith("TEST-AZ-", StringComparison.Ordinal) Then
            Throw New InvalidOperationException("Anzahlungs-Testdaten duerfen nicht als normale Rechnung exportiert werden.")
        End If
        WriteCore(snapshot, xmlPath, cancellationTest:=False)
    End Sub
    ''' <summary>
    ''' Shared gate for advance-payment snapshots, called both by the advance entry points and again
    ''' inside WriteCore. Neither branch allows correction references, service dates or billing
    ''' periods.
    ''' </summary>
    Friend Shared Sub RequireOfferAdvanceSnapshot(snapshot As InvoiceSnapshot, Optional numbered As Boolean = False)
        If snapshot Is Nothing Then Throw New InvalidOperationException("Anzahlungsdaten fehlen.")
        ' The number must be "R" followed by a positive integer. For example, "R0" or "R-5" parse
        ' but fail the greater-than-zero test, and "RX1" fails TryParse. The issue date must not
        ' be later than today.
        Dim numberedApproved = numbered AndAlso snapshot.IsNumberedAdvanceTest AndAlso snapshot.Number IsNot Nothing AndAlso snapshot.Number.StartsWith("R", StringComparison.Ordinal) AndAlso Long.TryParse(snapshot.Number.Substring(1), Nothing) AndAlso snapshot.IssueDate.Date <= Date.Today AndAlso Long.Parse(snapshot.Number.Substring(1)) > 0
        ' The unnumbered case is a single fixed number and issue date; nothing else qualifies.
        Dim unnumberedApproved = Not numbered AndAlso snapshot.Number = "TEST-AZ-A26000969" AndAlso snapshot.IssueDate = #11/20/2026#
        If numbered Then
            ' Numbered advances may have any buyer id and line count. Every line needs positive
            ' quantity and price, a non-negative tax rate and a unit code. Note that WriteCore
            ' later rejects a rate of zero.
            If Not (numberedApproved AndAlso snapshot.Buyer IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(snapshot.Buyer.Id) AndAlso snapshot.Lines.Count <> 0 AndAlso snapshot.Net > 0D AndAlso Not snapshot.IsCorrectionInvoice AndAlso String.IsNullOrEmpty(snapshot.OriginalInvoiceNumber) AndAlso Not snapshot.OriginalInvoiceDate.HasValue AndAlso Not snapshot.ServiceDate.HasValue AndAlso Not snapshot.BillingPeriodStart.HasValue AndAlso Not snapshot.BillingPeriodEnd.HasValue AndAlso Not snapshot.Lines.Any(Function(item) item Is Nothing OrElse item.Quantity <= 0D OrElse item.UnitPrice <= 0D OrElse item.TaxRate < 0D OrElse String.IsNullOrWhiteSpace(item.UnitCode))) Then Throw New InvalidOperationException("Geprüfte positive Anzahlungspositionen ohne Korrekturbezug erforderlich.")
        Else
            ' Totals are pinned to one consistent set: 19% of 4900 net is 931 tax, and 4900 + 931
            ' = 5831 gross.
            If Not (unnumberedApproved AndAlso snapshot.Buyer IsNot Nothing AndAlso snapshot.Buyer.Id = "11100" AndAlso snapshot.Lines.Count = 1 AndAlso snapshot.Net = 4900D AndAlso snapshot.Tax = 931D AndAlso snapshot.Gross = 5831D AndAlso Not snapshot.IsCorrectionInvoice AndAlso String.IsNullOrEmpty(snapshot.OriginalInvoiceNumber) AndAlso Not snapshot.OriginalInvoiceDate.HasValue AndAlso Not snapshot.ServiceDate.HasValue AndAlso Not snapshot.BillingPeriodStart.HasValue AndAlso Not snapshot.BillingPeriodEnd.HasValue) Then Throw New InvalidOperationException("Nur der unnummerierte Anzahlungs-Test zu A26000969 ist freigegeben.")
            Dim line = snapshot.Lines(0)
            If line.SourcePosition <> 30000 OrElse line.Quantity <> 1D OrElse line.UnitPrice <> 4900D OrElse line.TaxRate <> 19D OrElse line.UnitCode <> "C62" Then Throw New InvalidOperationException("Abweichende Anzahlungsposition.")
        End If
    End Sub
    Friend Sub WriteNumberedAdvanceTest(snapshot As InvoiceSnapshot, xmlPath As String)
        RequireOfferAdvanceSnapshot(snapshot, True)
        ' Numbered advances go into a folder named after their own number under
        ' Arbeit\Anzahlungen.
        Dim targetPath = PartialTestXmlTarget(xmlPath, snapshot.Number + ".xml", snapshot.Number, "Anzahlungen")
        WriteCore(snapshot, targetPath, cancellationTest:=False, offerAdvanceTest:=True, numberedAdvanceTest:=True)
    End Sub
    Friend Sub WriteOfferAdvanceTest(snapshot As InvoiceSnapshot, xmlPath As String)
        RequireOfferAdvanceSnapshot(snapshot)
        ' The unnumbered test always lands in one fixed number folder, whatever its file name.
        Dim targetPath = PartialTestXmlTarget(xmlPath, snapshot.Number + ".xml", "A26000969", "Anzahlungen")
        WriteCore(snapshot, targetPath, cancellationTest:=False, offerAdvanceTest:=True)
    End Sub
    Public Function WriteFullCancellationTest(original As InvoiceSnapshot, cancellationDate As Date, xmlPath As String) As InvoiceSnapshot
        ' Only one specific original invoice is accepted, with five lines and 549.58 net + 104.42
        ' tax = 654 gross.
        If original Is Nothing OrElse original.Number <> "R26110873" OrElse original.IssueDate.Date <> #11/1/2026# OrElse original.Lines.Count <> 5 OrElse original.Net <> 549.58D OrElse original.Tax <> 104.42D OrElse original.Gross <> 654D Then
            Throw New InvalidOperationException("Nur der gepruefte Vollstorno-Test zu R26110873 ist freigegeben.")
        End If
        ' This path is not routed through PartialTestXmlTarget, so only the file name and
        ' non-existence are enforced, not the folder layout. An existing file is never
        ' overwritten.
        If String.IsNullOrWhiteSpace(xmlPath) OrElse Path.GetFileName(xmlPath) <> "TEST-STORNO-R26110873.xml" OrElse File.Exists(xmlPath) Then
            Throw New InvalidOperationException("Eigene neue TEST-STORNO-R26110873.xml erforderlich.")
        End If
        ' The returned correction must still pass WriteCore's full-cancellation shape check: the
        ' same number and original reference, totals of -549.58/-104.42/-654, and every line with
        ' positive quantity, negative price and 19% tax.
        Dim correction = InvoiceCancellationPreparation.CreateFullCancellation(original, "TEST-STORNO-R26110873", cancellationDate)
        correction.PaymentTerms = "TEST - vollstaendige Korrektur zu R26110873. Keine Zahlungsaufforderung; nicht buchen oder versenden."
        ' Zero days makes the payment due date equal the issue date, matching the "no payment
        ' request" terms set above.
        correction.PaymentDays = 0
        correction.Notes.Add("TEST - vollstaendige Korrekturrechnung zu R26110873 vom 01.11.2026; keine neue Originalrechnung.")
        WriteCore(correction, xmlPath, cancellationTest:=True)
        Return correction
    End Function
    Public Sub WriteNumberedCorrectionTest(snapshot As InvoiceSnapshot, xmlPath As String)
        ' Throws if the snapshot does not match the approved correction case, if the file name is
        ' not the snapshot number plus ".xml", or if the file already exists. As in the full
        ' cancellation, no folder rule applies.
        If Not (RenverelCorrectionTestCase.MatchesCorrection(snapshot) AndAlso Path.GetFileName(xmlPath) = snapshot.Number + ".xml") OrElse File.Exists(xmlPath) Then Throw New InvalidOperationException("Nur eine neue XML-Datei fuer einen freigegebenen Korrekturbeleg ist erlaubt.")
        WriteCore(snapshot, xmlPath, cancellationTest:=True)
    End Sub
    Public Sub WriteNumberedPartialCorrectionTest(snapshot As InvoiceSnapshot, xmlPath As String)
        If Not RenverelNumberedPartialCorrectionTest.MatchesSnapshot(snapshot) Then Throw New InvalidOperationException("Nur die freigegebene Teilkorrektur R26110883 ist erlaubt.")
        ' Both the file name and the number folder are fixed, so the path must end in
        ' ...\Arbeit\Teilkorrekturen\<that number>\XML-TEST-<guid>\<number>.xml.
        Dim targetPath = PartialTestXmlTarget(xmlPath, "R26110883.xml", "R26110883")
        WriteCore(snapshot, targetPath, cancellationTest:=True)
    End Sub

    Public Sub WriteGeneralPartialCorrectionTest(
   snapshot As InvoiceSnapshot,
   xmlPath As String
)
        If snapshot Is Nothing OrElse
           Not snapshot.IsGeneralPartialCorrectionTest Then
            Throw New InvalidOperationException(
                "Geprüfte allgemeine Teilkorrekturdaten erforderlich."
            )
        End If

        ' Uses the default Teilkorrekturen area, while the full-correction variant below uses
        ' Korrekturen.
        Dim targetPath = PartialTestXmlTarget(
            xmlPath,
            snapshot.Number + ".xml",
            snapshot.Number
        )

        WriteCore(snapshot, targetPath, cancellationTest:=True)
    End Sub

    Public Sub WriteGeneralFullCorrectionTest(
    snapshot As InvoiceSnapshot,
    xmlPath As String
)
        If snapshot Is Nothing OrElse
       Not snapshot.IsGeneralFullCorrectionTest Then
            Throw New InvalidOperationException(
            "Geprüfte allgemeine Vollkorrekturdaten erforderlich."
        )
        End If

        Dim targetPath = PartialTestXmlTarget(
        xmlPath,
        snapshot.Number + ".xml",
        snapshot.Number,
        "Korrekturen"
    )

        WriteCore(snapshot, targetPath, cancellationTest:=True)
    End Sub

    Public Function WritePartialCorrectionTest(original As InvoiceSnapshot, correctionDate As Date, xmlPath As String) As InvoiceSnapshot
        ' The path is validated before the original is checked, so a bad path fails first, even
        ' when original is Nothing.
        Dim targetXmlPath = PartialTestXmlTarget(xmlPath, "TEST-TEIL-R26090828.xml", "R26090828")
        If original Is Nothing Then Throw New ArgumentNullException("original")
        ' Exactly one non-null line must carry source position 40000, with quantity 1 and a net
        ' price of 60 at 19%.
        Dim lines = original.Lines.Where(Function(line) line IsNot Nothing AndAlso line.SourcePosition = 40000).ToArray()
        If lines.Length <> 1 OrElse lines(0).Quantity <> 1D OrElse lines(0).UnitPrice <> 60D OrElse lines(0).UnitCode <> "C62" OrElse lines(0).TaxRate <> 19D Then
            Throw New InvalidOperationException("Originalposition 40000 mit 60 EUR netto ist erforderlich.")
        End If
        Dim correction = InvoicePartialCorrectionPreparation.Create(
            original,
            {New PartialCorrectionSelection() With {.SourcePosition = 40000, .CreditNetAmount = 60D}},
            "TEST-TEIL-R26090828",
            correctionDate)
        ' Re-checks the generated correction, because its shape comes from
        ' InvoicePartialCorrectionPreparation, not from this method.
        If Not IsApprovedPartialCorrectionTest(correction) Then Throw New InvalidOperationException("Abweichender Teilkorrektur-Test.")
        WriteCore(correction, targetXmlPath, cancellationTest:=True)
        Return correction
    End Function
    ''' <summary>
    ''' Resolves xmlPath to a full path and accepts it only inside a fresh test folder:
    ''' &lt;anything&gt;\Arbeit\&lt;area&gt;\&lt;numberFolder&gt;\XML-TEST-&lt;guid&gt; or
    ''' PDF-TEST-&lt;guid&gt;\&lt;expectedFileName&gt;. The target file must not exist yet, but the
    ''' folder must.
    ''' </summary>
    Private Shared Function PartialTestXmlTarget(
    xmlPath As String,
    expectedFileName As String,
    numberFolder As String,
    Optional area As String = "Teilkorrekturen"
) As String
        If String.IsNullOrWhiteSpace(xmlPath) Then _
            Throw New InvalidOperationException(
                "Teilkorrektur-Testpfad fehlt."
            )

        Dim targetPath = Path.GetFullPath(xmlPath)
        Dim directoryPath = Path.GetDirectoryName(targetPath)
        Dim directoryName = Path.GetFileName(directoryPath)
        Dim token As Guid

        If Path.GetFileName(targetPath) <> expectedFileName OrElse
       File.Exists(targetPath) OrElse
       Not Directory.Exists(directoryPath) OrElse
       Not (directoryName.StartsWith("XML-TEST-", StringComparison.Ordinal) OrElse
            directoryName.StartsWith("PDF-TEST-", StringComparison.Ordinal)) OrElse
       Not Guid.TryParseExact(
            directoryName.Substring("XML-TEST-".Length),
            "N",
            token
        ) OrElse
       Not Path.GetDirectoryName(directoryPath).EndsWith(
            Path.DirectorySeparatorChar +
            Path.Combine("Arbeit", area, numberFolder),
            StringComparison.OrdinalIgnoreCase
        ) Then
            Throw New InvalidOperationException(
                "Eigene neue XML-Datei im freigegebenen Teilkorrektur-Testordner erforderlich."
            )
        End If

        Return targetPath
    End Function

    ''' <summary>
    ''' Describes the only accepted result of WritePartialCorrectionTest: one credited line at -60
    ''' net, giving -60 × 19% = -11.4 tax and -71.4 gross. It also requires the exact reference note
    ''' and an issue date no earlier than the original's.
    ''' </summary>
    Private Shared Function IsApprovedPartialCorrectionTest(snapshot As InvoiceSnapshot) As Boolean
        Return snapshot IsNot Nothing AndAlso snapshot.Number = "TEST-TEIL-R26090828" AndAlso snapshot.OriginalInvoiceNumber = "R26090828" AndAlso snapshot.OriginalInvoiceDate.HasValue AndAlso snapshot.OriginalInvoiceDate.Value.Date = #9/1/2026# AndAlso snapshot.IssueDate.Date >= snapshot.OriginalInvoiceDate.Value.Date AndAlso snapshot.Lines.Count = 1 AndAlso snapshot.Lines(0) IsNot Nothing AndAlso snapshot.Lines(0).SourcePosition = 40000 AndAlso snapshot.Lines(0).Quantity = 1D AndAlso snapshot.Lines(0).UnitPrice = -60D AndAlso snapshot.Lines(0).UnitCode = "C62" AndAlso snapshot.Lines(0).TaxRate = 19D AndAlso snapshot.Net = -60D AndAlso snapshot.Tax = -11.4D AndAlso snapshot.Gross = -71.4D AndAlso snapshot.Notes.Contains("Teilkorrektur zu Rechnung R26090828 vom 01.09.2026.")
    End Function

    ''' <summary>
    ''' Common writer behind every entry point. The gate re-applies the entry-point rules, so each
    ''' combination of flags still has to match an approved shape when reached directly.
    ''' </summary>
    Private Sub WriteCore(snapshot As InvoiceSnapshot, xmlPath As String, cancellationTest As Boolean, Optional offerAdvanceTest As Boolean = False, Optional numberedAdvanceTest As Boolean = False)
        If snapshot Is Nothing Then Throw New ArgumentNullException("snapshot")
        If offerAdvanceTest Then
            RequireOfferAdvanceSnapshot(snapshot, numberedAdvanceTest)
        ElseIf cancellationTest Then
            ' A cancellation-flagged snapshot must match one of six approved shapes: the two
            ' general flags, the numbered partial case, the fixed partial case, the approved
            ' correction case, or the full cancellation described inline.
            If Not snapshot.IsGeneralFullCorrectionTest AndAlso
               Not snapshot.IsGeneralPartialCorrectionTest AndAlso
               Not RenverelNumberedPartialCorrectionTest.MatchesSnapshot(
                   snapshot
               ) AndAlso
               Not IsApprovedPartialCorrectionTest(snapshot) AndAlso
               Not RenverelCorrectionTestCase.MatchesCorrection(
                   snapshot
               ) AndAlso
               Not (
                   snapshot.Number = "TEST-STORNO-R26110873" AndAlso
                   snapshot.OriginalInvoiceNumber = "R26110873" AndAlso
                   snapshot.OriginalInvoiceDate.HasValue AndAlso
                   snapshot.OriginalInvoiceDate.Value = #11/1/2026# AndAlso
                   snapshot.Lines.Count = 5 AndAlso
                   snapshot.Net = -549.58D AndAlso
                   snapshot.Tax = -104.42D AndAlso
                   snapshot.Gross = -654D AndAlso
                   Not snapshot.Lines.Any(
                       Function(line) Not (line.Quantity > 0D AndAlso
                                           line.UnitPrice < 0D) OrElse
                                      line.TaxRate <> 19D
                   )
               ) Then
                Throw New InvalidOperationException(
                    "Unvollstaendiger oder abweichender Vollstorno-Test."
                )
            End If
        ElseIf Not snapshot.IsCorrectionInvoice AndAlso
        String.IsNullOrWhiteSpace(
            snapshot.OriginalInvoiceNumber
        ) AndAlso
        Not snapshot.OriginalInvoiceDate.HasValue Then
        Else
            Throw New InvalidOperationException(
            "Korrekturrechnungen sind noch nicht fuer die XML-Ausgabe freigegeben."
        )
        End If

        Dim invoice As FacturXInvoice = FacturXInvoice.CreateInvoice(
        snapshot.Number,
        snapshot.IssueDate,
        CurrencyCodes.EUR,
        ""
    )
        ' Advance tests are written with the library's Advice type instead of the default invoice
        ' type.
        If offerAdvanceTest Then invoice.Type = InvoiceType.Advice
        If cancellationTest Then
            invoice.Type = InvoiceType.CreditNote
            ' Credit notes carry a reference to the original invoice's number and date.
            invoice.AddInvoiceReferencedDocument(snapshot.OriginalInvoiceNumber, snapshot.OriginalInvoiceDate)
        End If

        invoice.SetSeller(
        snapshot.Seller.Name,
        snapshot.Seller.PostalCode,
        snapshot.Seller.City,
        snapshot.Seller.Street,
        snapshot.Seller.AdditionalAddress,
        CType([Enum].Parse(GetType(CountryCodes),
                            snapshot.Seller.Country), CountryCodes),
        snapshot.Seller.Id)

        invoice.SetBuyer(
        snapshot.Buyer.Name,
        snapshot.Buyer.PostalCode,
        snapshot.Buyer.City,
        snapshot.Buyer.Street,
        snapshot.Buyer.AdditionalAddress,
        CType([Enum].Parse(GetType(CountryCodes),
                            snapshot.Buyer.Country), CountryCodes),
        snapshot.Buyer.Id)

        invoice.AddSellerTaxRegistration(snapshot.SellerTaxId,
    CType([Enum].Parse(GetType(TaxRegistrationSchemeID),
                        snapshot.SellerTaxIdScheme), TaxRegistrationSchemeID))
        invoice.SetSellerContact(snapshot.Seller.Contact, "",
                            snapshot.Seller.Email, snapshot.Seller.Phone, "")
        ' Electronic addresses are set only when an e-mail exists, while the seller contact above
        ' is always set.
        If Not String.IsNullOrWhiteSpace(snapshot.Seller.Email) Then
            invoice.SetSellerElectronicAddress(
            snapshot.Seller.Email,
            ElectronicAddressSchemeIdentifiers.EmailAddress)
        End If
        If Not String.IsNullOrWhiteSpace(snapshot.Buyer.Email) Then
            invoice.SetBuyerElectronicAddress(
            snapshot.Buyer.Email,
            ElectronicAddressSchemeIdentifiers.EmailAddress)
        End If
        If Not String.IsNullOrWhiteSpace(snapshot.BuyerReference) Then
            invoice.ReferenceOrderNo = snapshot.BuyerReference
        End If
        invoice.BusinessProcess =
        "urn:fdc:peppol.eu:2017:poacc:billing:01:1.0"

        ' Advance tests get a ship-to party holding only the buyer's name and no delivery date.
        ' Otherwise a full billing period wins over the service date, and the issue date is the
        ' final fallback.
        If offerAdvanceTest Then
            invoice.ShipTo = New Party() With {
                .Name = snapshot.Buyer.Name
            }
        ElseIf snapshot.BillingPeriodStart.HasValue AndAlso snapshot.BillingPeriodEnd.HasValue Then
            invoice.SetBillingPeriod(
        snapshot.BillingPeriodStart,
        snapshot.BillingPeriodEnd)
            invoice.ActualDeliveryDate =
            snapshot.BillingPeriodEnd.Value
        Else
            invoice.ActualDeliveryDate =
            If(snapshot.ServiceDate, snapshot.IssueDate)
        End If

        For Each note In snapshot.Notes
            invoice.AddNote(note)
        Next

        For Each line In snapshot.Lines
            ' Zero-rate and negative-rate lines are refused, because every line below is tagged
            ' with the standard VAT category S.
            If line.TaxRate <= 0D Then
                Throw New InvalidOperationException(
                "Steuerfreie Faelle benoetigen eine eigene fachliche Zuordnung.")
            End If
            ' For corrections both price and quantity are negated, which keeps their product's
            ' sign. For example, a stored -60 × 1 is written as 60 × -1.
            Dim netPrice = If(cancellationTest,
            Decimal.Negate(line.UnitPrice),
            line.UnitPrice)
            Dim quantity = If(cancellationTest,
            Decimal.Negate(line.Quantity),
            line.Quantity)

            invoice.AddTradeLineItem(
            line.Name,
            netPrice,
            CType(
                [Enum].Parse(
                    GetType(QuantityCodes),
                    line.UnitCode
                ),
                QuantityCodes
            ),
            line.Description,
            Nothing,
            Nothing,
            quantity,
            Nothing,
            TaxTypes.VAT,
            TaxCategoryCodes.S,
            line.TaxRate)
        Next

        ' One VAT breakdown entry per distinct rate, built from the snapshot's line Net values.
        ' Tax is rounded half away from zero to cents, so 4900 at 19 gives 931.00 and -60 at 19
        ' gives -11.40.
        For Each taxGroup In snapshot.Lines.GroupBy(
        Function(line) line.TaxRate)
            Dim taxBasis As Decimal =
            taxGroup.Sum(Function(line) line.Net)

            invoice.AddApplicableTradeTax(
            taxBasis,
            taxGroup.Key,
            Decimal.Round(
                taxBasis * taxGroup.Key / 100D,
                2,
                MidpointRounding.AwayFromZero
            ),
            TaxTypes.VAT,
            TaxCategoryCodes.S
        )
        Next

        invoice.SetPaymentMeans(
            PaymentMeansTypeCodes.SEPACreditTransfer,
            snapshot.PaymentTerms,
            Nothing,
            Nothing
        )
        ' Adds one creditor account per bank account; an empty collection adds none.
        For Each account In snapshot.BankAccounts
            invoice.AddCreditorFinancialAccount(account.Iban, account.Bic,
                Nothing, Nothing, Nothing, account.AccountName)
        Next
        ' The due date is the issue date plus PaymentDays. With 14 days, an invoice issued on the
        ' 1st is due on the 15th.
        invoice.AddTradePaymentTerms(
        snapshot.PaymentTerms,
        snapshot.IssueDate.AddDays(snapshot.PaymentDays))
        ' Totals come straight from the snapshot and are not recomputed from the lines or the tax
        ' groups above; the zero arguments leave no allowances, charges or prepaid amounts.
        invoice.SetTotals(snapshot.Net, 0D, 0D, snapshot.Net,
                      snapshot.Tax, snapshot.Gross, 0D, snapshot.Gross)

        invoice.Save(xmlPath,
                 ZUGFeRDVersion.Version2,
                 Profile.Basic)
    End Sub
End Class
