' Turns one invoice's source tables, meaning its line rows, a single buyer row and at most one
' extra address row, together with confirmed mapping options, into an InvoiceSnapshot. Create and
' the four Friend test entry points each check their own preconditions and then hand off to
' CreateCore. CreateCore checks everything up front and then builds the header and the buyer. It
' passes service dates and line items to RenverelInvoiceRules, checks optional expected totals,
' and finally copies bank accounts and notes. The Boolean passed to CreateCore lets invoice number
' 0 through and skips the service-date step.
Imports System.Globalization

''' <summary>
''' Holds the confirmed settings for one mapping run. InvoiceNumber must match the source's number,
''' and 0 means unnumbered, which only the test entry points accept.
''' </summary>
Public Class RenverelInvoiceMappingOptions
    Public Property InvoiceNumber As Long
    Public Property BusinessMappingConfirmed As Boolean
    Public Property PdfOnlyTest As Boolean
    Public Property Seller As InvoiceParty
    Public Property SellerTaxId As String
    Public Property SellerTaxIdScheme As String = "VA"
    Public Property BankAccounts As New List(Of InvoiceBankAccount)
    Public Property ReportNotes As New List(Of String)
    Public Property PaymentTerms As String
    Public Property PaymentDays As Integer?
    ''' <summary>
    ''' ExpectedNet, ExpectedTax and ExpectedGross act as a set: either all three are left empty or
    ''' all three must be given, and then they must match the built invoice exactly.
    ''' </summary>
    Public Property ExpectedNet As Decimal?
    Public Property ExpectedTax As Decimal?
    Public Property ExpectedGross As Decimal?
    Public Property BuyerCountryWhenMissing As String
    Public Property BuyerCompanySuffixIsName As Boolean
    Public Property ServiceDate As Date?
    Public Property BillingPeriodStart As Date?
    Public Property BillingPeriodEnd As Date?
    ''' <summary>
    ''' This map and the next are keyed by row id and passed unchanged to
    ''' RenverelInvoiceRules.AddRows.
    ''' </summary>
    Public Property UnitsByRowId As New Dictionary(Of String, String)
    Public Property TextTargetsByRowId As New Dictionary(Of String, String)
End Class

Public NotInheritable Class RenverelInvoiceMapper
    ''' <summary>
    ''' A missing column and a DBNull both give "". Any other value is converted with the invariant
    ''' culture and trimmed, so callers can compare plain strings, for example the contact id.
    ''' </summary>
    Private Shared Function Cell(row As DataRow, column As String) As String
        If Not row.Table.Columns.Contains(column) OrElse row.IsNull(column) Then Return ""
        Return Convert.ToString(row(column), CultureInfo.InvariantCulture).Trim()
    End Function

    Public Function Create(source As RenverelInvoiceData, options As RenverelInvoiceMappingOptions) As InvoiceSnapshot
        Return CreateCore(source, options, False)
    End Function

    Friend Function CreateNumberedAdvanceTest(
        source As RenverelInvoiceData,
        defaults As RenverelInvoiceMappingOptions
    ) As InvoiceSnapshot
        ' The defaults must not be tied to an invoice (number 0), because the number is taken from
        ' the source instead.
        If source Is Nothing OrElse source.InvoiceNumber <= 0 OrElse defaults Is Nothing OrElse
           defaults.InvoiceNumber <> 0 Then
            Throw New InvalidOperationException("Nummerierte Anzahlungsdaten und allgemeine Vorgaben erforderlich.")
        End If

        ' Only general settings are carried over. Expected totals, dates, the unit and text maps
        ' and the suffix-as-name flag stay at their defaults.
        Dim options As New RenverelInvoiceMappingOptions With {
            .InvoiceNumber = source.InvoiceNumber,
            .BusinessMappingConfirmed = defaults.BusinessMappingConfirmed,
            .Seller = defaults.Seller,
            .SellerTaxId = defaults.SellerTaxId,
            .SellerTaxIdScheme = defaults.SellerTaxIdScheme,
            .PaymentTerms = defaults.PaymentTerms,
            .PaymentDays = defaults.PaymentDays,
            .BuyerCountryWhenMissing = defaults.BuyerCountryWhenMissing
        }
        ' The lists are new lists, so adding to them does not change the defaults' lists, although
        ' the bank account objects themselves are the same ones.
        options.BankAccounts.AddRange(defaults.BankAccounts)
        options.ReportNotes.AddRange(defaults.ReportNotes)
        Return CreateCore(source, options, True)
    End Function

    Friend Function CreateUnnumberedAdvanceTest(
        source As RenverelInvoiceData,
        options As RenverelInvoiceMappingOptions
    ) As InvoiceSnapshot
        ' Both numbers must be 0. CreateCore accepts 0 only because this path passes True.
        If source Is Nothing OrElse source.InvoiceNumber <> 0 OrElse options Is Nothing OrElse
           options.InvoiceNumber <> 0 Then
            Throw New InvalidOperationException("Unnummerierter Anzahlungs-Test erforderlich.")
        End If

        Return CreateCore(source, options, True)
    End Function

    Friend Function CreateNumberedStandingTest(
        source As RenverelInvoiceData,
        options As RenverelInvoiceMappingOptions
    ) As InvoiceSnapshot
        ' This repeats the number match CreateCore enforces, but rejects zero or negative numbers
        ' before that.
        If source Is Nothing OrElse source.InvoiceNumber <= 0 OrElse options Is Nothing OrElse
           options.InvoiceNumber <> source.InvoiceNumber Then
            Throw New InvalidOperationException("Nummerierte Dauerrechnungsdaten erforderlich.")
        End If

        Return CreateCore(source, options, True)
    End Function

    Friend Function CreateUnnumberedStandingTest(
        source As RenverelInvoiceData,
        options As RenverelInvoiceMappingOptions
    ) As InvoiceSnapshot
        If source Is Nothing OrElse source.InvoiceNumber <> 0 OrElse options Is Nothing OrElse
           options.InvoiceNumber <> 0 Then
            Throw New InvalidOperationException("Unnummerierter Dauerrechnungs-Test erforderlich.")
        End If

        Return CreateCore(source, options, True)
    End Function

    Private Function CreateCore(
        source As RenverelInvoiceData,
        options As RenverelInvoiceMappingOptions,
        advanceInvoice As Boolean
    ) As InvoiceSnapshot
        If source Is Nothing OrElse options Is Nothing Then Throw New ArgumentNullException("Rechnungsdaten/Zuordnung")
        ' Rules: the mapping must be confirmed, the number must not be negative, 0 is allowed only
        ' on the flagged path, and the options must name the same invoice as the source.
        If Not options.BusinessMappingConfirmed OrElse options.InvoiceNumber < 0 OrElse
           (Not advanceInvoice AndAlso options.InvoiceNumber = 0) OrElse
           options.InvoiceNumber <> source.InvoiceNumber Then
            Throw New InvalidOperationException("Fachliche Zuordnung fehlt oder gehoert zu einer anderen Rechnung.")
        End If
        If source.Rows Is Nothing OrElse source.Rows.Rows.Count = 0 Then
            Throw New InvalidOperationException("Keine Rechnungszeilen.")
        End If
        If source.Buyers Is Nothing OrElse source.Buyers.Rows.Count <> 1 Then
            Throw New InvalidOperationException("Empfaenger nicht eindeutig.")
        End If
        ' The extra-address table must exist, but it may be empty. Only more than one row is
        ' ambiguous.
        If source.AdditionalAddresses Is Nothing OrElse source.AdditionalAddresses.Rows.Count > 1 Then
            Throw New InvalidOperationException("Adresszusatz nicht eindeutig.")
        End If
        ' The seller must be complete, and its country must be exactly "DE", with no case folding.
        If options.Seller Is Nothing OrElse String.IsNullOrWhiteSpace(options.Seller.Name) OrElse
           String.IsNullOrWhiteSpace(options.Seller.Street) OrElse
           String.IsNullOrWhiteSpace(options.Seller.PostalCode) OrElse
           String.IsNullOrWhiteSpace(options.Seller.City) OrElse
           options.Seller.Country <> "DE" OrElse String.IsNullOrWhiteSpace(options.SellerTaxId) Then
            Throw New InvalidOperationException("Bestaetigte RENVEREL-Absenderdaten fehlen.")
        End If
        If Not options.PaymentDays.HasValue OrElse options.PaymentDays.Value < 0 OrElse
           String.IsNullOrWhiteSpace(options.PaymentTerms) Then
            Throw New InvalidOperationException("Zahlungsbedingungen fehlen.")
        End If

        Dim buyerRow = source.Buyers.Rows(0)
        Dim contactId As Long
        ' The buyer id must parse as a positive integer. It is later compared as text against each
        ' row's KontaktID, so "42" matches only "42".
        If Not Long.TryParse(Cell(buyerRow, "ID"), NumberStyles.Integer, CultureInfo.InvariantCulture, contactId) OrElse
           contactId <= 0 Then
            Throw New InvalidOperationException("Empfaenger-ID ungueltig.")
        End If
        For Each linkedRow As DataRow In source.Rows.Rows
            If Cell(linkedRow, "KontaktID") <> contactId.ToString(CultureInfo.InvariantCulture) Then
                Throw New InvalidOperationException("Abweichender Empfaenger in Rechnungszeile.")
            End If
        Next

        ' Only the stored value is upper-cased. For example, "Deutschland" becomes "DEUTSCHLAND"
        ' and then "DE". The fallback option is not upper-cased, so it must already be "DE" or
        ' "DEUTSCHLAND".
        Dim buyerCountry = Cell(buyerRow, "Land").ToUpperInvariant()
        If buyerCountry = "" Then buyerCountry = options.BuyerCountryWhenMissing
        If buyerCountry = "DEUTSCHLAND" Then buyerCountry = "DE"
        If buyerCountry <> "DE" Then
            Throw New InvalidOperationException("Empfaengerland muss fuer diesen RENVEREL-Piloten als DE bestaetigt sein.")
        End If

        Dim buyerName = Cell(buyerRow, "Firma")
        Dim personName = (Cell(buyerRow, "Vorname") & " " & Cell(buyerRow, "Name")).Trim()
        ' Exactly one name source is used. A company name and a person name together are rejected
        ' instead of being combined.
        If buyerName <> "" AndAlso personName <> "" Then
            Throw New InvalidOperationException("Firma und Personenname vorhanden: Empfaengerdarstellung mit Report5 abstimmen.")
        End If
        If buyerName = "" Then buyerName = personName
        Dim companySuffix = Cell(buyerRow, "Firma_Zusatz")
        If options.BuyerCompanySuffixIsName Then
            ' This checks the raw Firma column rather than buyerName, because buyerName may
            ' already hold the person name. For example, Firma "Muster" with Firma_Zusatz "GmbH"
            ' gives "Muster GmbH".
            If Cell(buyerRow, "Firma") = "" OrElse companySuffix = "" Then
                Throw New InvalidOperationException("Firmenname und bestaetigte Namensfortsetzung fehlen.")
            End If
            buyerName &= " " & companySuffix
            ' The suffix is cleared so that it is not repeated in the additional address below.
            companySuffix = ""
        End If
        If buyerName = "" OrElse Cell(buyerRow, "Adresse") = "" OrElse
           Cell(buyerRow, "PLZ") = "" OrElse Cell(buyerRow, "Ort") = "" Then
            Throw New InvalidOperationException("Empfaengeradresse unvollstaendig.")
        End If

        ' The issue date comes from the row with the lowest PosNR, so that row must carry a Datum
        ' value.
        Dim rows = source.Rows.Select("", "PosNR ASC")
        Dim issueDate = Convert.ToDateTime(rows(0)("Datum"), CultureInfo.InvariantCulture).Date
        Dim invoice = New InvoiceSnapshot With {
            .Number = "R" & source.InvoiceNumber.ToString(CultureInfo.InvariantCulture),
            .IssueDate = issueDate,
            .ServiceDate = options.ServiceDate,
            .BillingPeriodStart = options.BillingPeriodStart,
            .BillingPeriodEnd = options.BillingPeriodEnd,
            .Seller = CopyParty(options.Seller),
            .SellerTaxId = options.SellerTaxId,
            .SellerTaxIdScheme = options.SellerTaxIdScheme,
            .PaymentTerms = options.PaymentTerms,
            .PaymentDays = options.PaymentDays.Value
        }
        Dim buyerAddressExtra = If(source.AdditionalAddresses.Rows.Count = 1,
                                   Cell(source.AdditionalAddresses.Rows(0), "Adresse Zusatz2"), "")
        invoice.Buyer = New InvoiceParty With {
            .Name = buyerName,
            .Id = (10000L + contactId).ToString(CultureInfo.InvariantCulture),
            .Street = Cell(buyerRow, "Adresse"),
            .PostalCode = Cell(buyerRow, "PLZ"),
            .City = Cell(buyerRow, "Ort"),
            .Country = buyerCountry,
            .AdditionalAddress = String.Join(
                Environment.NewLine,
                New String() {companySuffix, Cell(buyerRow, "Adresse_Zusatz"), buyerAddressExtra}.Where(Function(part) part <> "")
            )
        }
        If Not advanceInvoice Then
            ' The rule gets the bodies of all rows joined by line breaks, and separately the first
            ' row's body.
            RenverelInvoiceRules.ApplyServiceDate(
                invoice,
                String.Join(Environment.NewLine, rows.Select(Function(row) RenverelInvoiceRules.Body(row))),
                RenverelInvoiceRules.Body(rows(0)))
        End If
        ' The totals comparison below reads Net, Tax and Gross only after the rows have been
        ' added, so this call must come first.
        RenverelInvoiceRules.AddRows(invoice, source.Rows, options.UnitsByRowId, options.TextTargetsByRowId)
        If options.ExpectedNet.HasValue OrElse options.ExpectedTax.HasValue OrElse
           options.ExpectedGross.HasValue Then
            If Not options.ExpectedNet.HasValue OrElse Not options.ExpectedTax.HasValue OrElse
               Not options.ExpectedGross.HasValue Then
                Throw New InvalidOperationException("Bestaetigte Vergleichssummen sind unvollstaendig.")
            End If
            If invoice.Net <> options.ExpectedNet.Value OrElse
               invoice.Tax <> options.ExpectedTax.Value OrElse
               invoice.Gross <> options.ExpectedGross.Value Then
                Throw New InvalidOperationException("Rechnung weicht von den bestaetigten Vergleichssummen ab.")
            End If
        End If
        For Each bank As InvoiceBankAccount In options.BankAccounts
            ' Each account is copied into a new object, so the snapshot does not share account
            ' instances with the options.
            invoice.BankAccounts.Add(New InvoiceBankAccount With {
                .Iban = bank.Iban, .Bic = bank.Bic, .AccountName = bank.AccountName
            })
        Next
        ' Blank notes are dropped. On the flagged path, the note stating that the service date
        ' equals the invoice date is also dropped, because the service-date step was skipped.
        invoice.Notes.AddRange(options.ReportNotes.Where(
            Function(note) Not String.IsNullOrWhiteSpace(note) AndAlso
                          (Not advanceInvoice OrElse Not note.StartsWith("Das Leistungs-/Lieferdatum entspricht dem Rechnungsdatum", StringComparison.Ordinal))))
        Return invoice
    End Function

    ''' <summary>
    ''' This makes a field-by-field copy so that later changes to the options' seller do not reach
    ''' the snapshot. It expects a non-null party, which CreateCore has already checked.
    ''' </summary>
    Private Shared Function CopyParty(party As InvoiceParty) As InvoiceParty
        Return New InvoiceParty With {
            .Name = party.Name,
            .Street = party.Street,
            .AdditionalAddress = party.AdditionalAddress,
            .PostalCode = party.PostalCode,
            .City = party.City,
            .Country = party.Country,
            .Id = party.Id,
            .Email = party.Email,
            .Phone = party.Phone,
            .Contact = party.Contact
        }
    End Function
End Class
