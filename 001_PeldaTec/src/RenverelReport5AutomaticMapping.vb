' Turns validated invoice data plus general default options into per-document Report5 options. It
' first rejects defaults that already carry document values and document types with special
' handling. It then totals the amounts, checks the priced lines, copies the seller, bank and note
' settings, and reads a billing period or service date from the first line's text.
' Report5OfferInvoicePreparation uses this mapping on a renumbered copy of an offer. It requests a
' new number through assignNumber only after the mapping and mapper have run without throwing.
Imports System.Globalization
Imports System.Text.RegularExpressions

''' <summary>
''' Leitet aus validierten Werten nur conservative allgemeine Report5-Optionen ab.
''' </summary>
Public NotInheritable Class RenverelReport5AutomaticMapping
    ''' <summary>
    ''' Maps full German month names and their abbreviations to month numbers, with case ignored.
    ''' The regex patterns below are built from these keys, so every matched month text can be
    ''' looked up.
    ''' </summary>
    Private Shared ReadOnly Months As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase) From {
        {"Januar", 1}, {"Jan", 1}, {"Februar", 2}, {"Feb", 2}, {"März", 3}, {"Maerz", 3}, {"Mrz", 3},
        {"April", 4}, {"Apr", 4}, {"Mai", 5}, {"Juni", 6}, {"Jun", 6}, {"Juli", 7}, {"Jul", 7},
        {"August", 8}, {"Aug", 8}, {"September", 9}, {"Sept", 9}, {"Sep", 9}, {"Oktober", 10}, {"Okt", 10},
        {"November", 11}, {"Nov", 11}, {"Dezember", 12}, {"Dez", 12}}

    Private Shared Function Cell(row As System.Data.DataRow, column As String) As String
        ' Returns an empty string for database nulls and trims whitespace otherwise.
        Return If(row.IsNull(column), "", Convert.ToString(row(column), CultureInfo.InvariantCulture).Trim)
    End Function

    Public Shared Function Create(data As RenverelInvoiceData, defaults As RenverelInvoiceMappingOptions) As RenverelInvoiceMappingOptions
        Return CreateCore(data, defaults, False)
    End Function

    Friend Shared Function CreateFinalInvoice(data As RenverelInvoiceData, defaults As RenverelInvoiceMappingOptions) As RenverelInvoiceMappingOptions
        Return CreateCore(data, defaults, True)
    End Function

    Private Shared Function CreateCore(data As RenverelInvoiceData, defaults As RenverelInvoiceMappingOptions, finalInvoice As Boolean) As RenverelInvoiceMappingOptions
        ' Defaults must be general, meaning they have no invoice number and carry the
        ' business-mapping confirmation.
        If data Is Nothing OrElse defaults Is Nothing OrElse defaults.InvoiceNumber <> 0 OrElse Not defaults.BusinessMappingConfirmed Then Throw New InvalidOperationException("Gepruefte allgemeine RENVEREL-Daten erforderlich.")
        If data.InvoiceNumber <= 0 OrElse data.Rows Is Nothing OrElse data.Rows.Rows.Count = 0 OrElse data.Buyers Is Nothing OrElse data.Buyers.Rows.Count <> 1 Then Throw New InvalidOperationException("Rechnung oder Empfaenger fehlt.")
        ' Any per-document value already set in defaults aborts the run, because this method
        ' derives those values itself.
        If defaults.Seller Is Nothing OrElse defaults.ExpectedNet.HasValue OrElse defaults.ExpectedTax.HasValue OrElse defaults.ExpectedGross.HasValue OrElse defaults.ServiceDate.HasValue OrElse defaults.BillingPeriodStart.HasValue OrElse defaults.BillingPeriodEnd.HasValue OrElse defaults.UnitsByRowId.Count <> 0 OrElse defaults.TextTargetsByRowId.Count <> 0 OrElse defaults.BuyerCompanySuffixIsName Then Throw New InvalidOperationException("Belegbezogene Vorgaben sind keine allgemeinen RENVEREL-Daten.")
        ' Sorting by PosNR makes rows(0) the first position. The issue date and header text come
        ' from that line.
        Dim rows = data.Rows.Select("", "PosNR ASC")
        Dim issueDate = Convert.ToDateTime(rows(0)("Datum"), CultureInfo.InvariantCulture).Date
        Dim headerText = RenverelInvoiceRules.Body(rows(0))
        ' The header's first word on any line decides the document type. Credit notes,
        ' cancellations, corrections and down-payment invoices always abort, and Schlussrechnung
        ' aborts except through CreateFinalInvoice.
        If Regex.IsMatch(headerText, "^\s*(?:Gutschrift|Teilgutschrift|Storno(?:rechnung)?|Korrekturrechnung|Anzahlungsrechnung|Abschlagsrechnung" & If(finalInvoice, "", "|Schlussrechnung") & ")\b", RegexOptions.IgnoreCase Or RegexOptions.Multiline) Then Throw New InvalidOperationException("Diese Belegart benoetigt eine gesonderte Umsetzung.")
        Dim net, gross As Decimal, priced As Integer
        For Each rowData In rows
            ' Net and gross sum every line, not only priced ones, so text lines with amounts also
            ' count.
            net += Convert.ToDecimal(rowData("Nettobetrag"), CultureInfo.InvariantCulture)
            gross += Convert.ToDecimal(rowData("Bruttobetrag"), CultureInfo.InvariantCulture)
            If RenverelInvoiceRules.Classify(rowData) <> "priced_line" Then Continue For
            priced += 1
            ' Each priced line needs quantity and unit price above zero and a tax rate of exactly
            ' 19.
            If Convert.ToDecimal(rowData("Anzahl"), CultureInfo.InvariantCulture) <= 0 OrElse Convert.ToDecimal(rowData("Einzelpreis"), CultureInfo.InvariantCulture) <= 0 OrElse Convert.ToDecimal(rowData("MWST"), CultureInfo.InvariantCulture) <> 19D Then Throw New InvalidOperationException("Allgemeiner Report5-Test: nur positive normale Rechnungen mit 19 Prozent.")
        Next
        ' Only gross is rounded, away from zero. For example, 59.505 + 59.50 = 119.005 gives
        ' 119.01.
        gross = Decimal.Round(gross, 2, MidpointRounding.AwayFromZero)
        ' At least one priced line, a positive net and a gross not below net are required.
        If priced = 0 OrElse net <= 0 OrElse gross < net Then Throw New InvalidOperationException("Keine positive normale Rechnung.")
        Dim seller = defaults.Seller
        ' Tax is derived as gross minus net. For example, net 100.00 and gross 119.00 give
        ' ExpectedTax 19.00.
        Dim result As New RenverelInvoiceMappingOptions() With {
            .InvoiceNumber = data.InvoiceNumber, .BusinessMappingConfirmed = True, .PdfOnlyTest = defaults.PdfOnlyTest,
            .Seller = New InvoiceParty() With {
                .Name = seller.Name,
                .Street = seller.Street,
                .AdditionalAddress = seller.AdditionalAddress,
                .PostalCode = seller.PostalCode,
                .City = seller.City,
                .Country = seller.Country,
                .Id = seller.Id,
                .Email = seller.Email,
                .Phone = seller.Phone,
                .Contact = seller.Contact
            },
            .SellerTaxId = defaults.SellerTaxId,
            .SellerTaxIdScheme = defaults.SellerTaxIdScheme,
            .PaymentTerms = defaults.PaymentTerms,
            .PaymentDays = defaults.PaymentDays,
            .BuyerCountryWhenMissing = defaults.BuyerCountryWhenMissing,
            .ExpectedNet = net,
            .ExpectedGross = gross,
            .ExpectedTax = gross - net
        }
        For Each account In defaults.BankAccounts
            ' Each account is copied into a new object, so later edits to the result do not reach
            ' the defaults.
            result.BankAccounts.Add(New InvoiceBankAccount() With {.Iban = account.Iban, .Bic = account.Bic, .AccountName = account.AccountName})
        Next
        result.ReportNotes.AddRange(defaults.ReportNotes)
        Dim buyerAdditional = Cell(data.Buyers.Rows(0), "Firma_Zusatz")
        ' Set only when a company name exists and Firma_Zusatz consists solely of a legal form.
        ' For example, "GmbH & Co. KG" or "e.V." match, but "GmbH Nord" does not.
        result.BuyerCompanySuffixIsName = Cell(data.Buyers.Rows(0), "Firma") <> "" AndAlso Regex.IsMatch(buyerAdditional, "^(?:g?GmbH(?:\s*&\s*Co\.?\s*KG)?|UG\s*\(haftungsbeschr[aä]nkt\)|AG|KG|OHG|GbR|e\.?\s*V\.?|e\.?\s*K\.?)$", RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant)
        ' Period parsing runs only when the first line is classified as explanatory text.
        If RenverelInvoiceRules.Classify(rows(0)) = "explanatory_text" Then
            ApplyHeaderPeriod(result, headerText, issueDate)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Collects closed ranges and single months from each line of the text. Exactly one distinct
    ''' period, with no open range, becomes the billing period. An open range or several periods set
    ''' ServiceDate to the issue date instead. If nothing is found, neither value is set.
    ''' </summary>
    Private Shared Sub ApplyHeaderPeriod(result As RenverelInvoiceMappingOptions, text As String, issueDate As Date)
        Dim lines = text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(vbLf.ToCharArray())
        ' Longest keys come first, so that "Januar" is tried before "Jan" in the alternation.
        Dim monthPattern = String.Concat("(?:", String.Join("|", System.Linq.Enumerable.Select(System.Linq.Enumerable.OrderByDescending(Months.Keys, Function(key) key.Length), Function(key) Regex.Escape(key))), ")")
        Dim monthFull = "(?<![\p{L}\d/])(?<m>" & monthPattern & ")\.?\s*(?<y>\d{4})(?!\d)"
        Dim monthYear = "(?<![\p{L}\d])(?<m1>" & monthPattern & ")\.?\s*(?<y1>\d{4})?" & "\s*(?:-|–|—|bis)\s*" & "(?<m2>" & monthPattern & ")\.?\s*(?<y2>\d{4})(?!\d)"
        Dim numericMonthYear = "(?<![\d/])(?<m1>\d{1,2})/(?<y1>\d{4})" & "\s*(?:-|–|—|bis)\s*" & "(?<m2>\d{1,2})/(?<y2>\d{4})(?!\d)"
        Dim numeric = "(?<![\d.])(?<d1>\d{1,2}\.\d{1,2}\.(?:\d{4}|\d{2}))" & "\s*(?:-|–|—|bis)\s*" & "(?<d2>\d{1,2}\.\d{1,2}\.(?:\d{4}|\d{2}))(?!\d)"
        Dim options = RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant
        Dim periods As New List(Of Tuple(Of Date, Date))
        Dim hasOpenPeriod = False
        For Each lineText In lines
            ' Lines about contracts, offers, orders or the invoice date are ignored, unless they
            ' also name a service or billing period.
            If Regex.IsMatch(lineText, "\b(Vertrag|Angebot|Auftrag|Bestellung|Rechnungsdatum)\b", options) AndAlso Not Regex.IsMatch(lineText, "\b(Leistungszeitraum|Abrechnungszeitraum|Laufzeit)\b", options) Then Continue For
            Dim candidate = lineText
            ' Full date ranges are consumed first, then month-name ranges, then numeric month
            ' ranges. Each match is replaced by a space, so the later single-month scan does not
            ' count its parts again.
            For Each form In {numeric, monthYear, numericMonthYear}
                candidate = Regex.Replace(candidate, form, Function(match)
                                                               Try
                                                                   Dim startDate, endDate As Date
                                                                   If form = numeric Then
                                                                       startDate = PeriodDate(match.Groups("d1").Value, issueDate.Year)
                                                                       endDate = PeriodDate(match.Groups("d2").Value, issueDate.Year)
                                                                   Else
                                                                       Dim firstMonth = MonthNumber(match.Groups("m1").Value)
                                                                       Dim secondMonth = MonthNumber(match.Groups("m2").Value)
                                                                       Dim secondYear = Integer.Parse(match.Groups("y2").Value, CultureInfo.InvariantCulture)
                                                                       ' A range without a first year takes the second
                                                                       ' year. For example, "Jan - März 2024" gives 1 Jan
                                                                       ' 2024 to 31 Mar 2024.
                                                                       Dim firstYear = If(match.Groups("y1").Success, Integer.Parse(match.Groups("y1").Value, CultureInfo.InvariantCulture), secondYear)
                                                                       startDate = New Date(firstYear, firstMonth, 1)
                                                                       endDate = New Date(secondYear, secondMonth, Date.DaysInMonth(secondYear, secondMonth))
                                                                   End If
                                                                   If endDate < startDate Then Throw New InvoiceDateValidationException("Das Ende des Leistungszeitraums liegt vor seinem Anfang.")
                                                                   periods.Add(Tuple.Create(startDate, endDate))
                                                               Catch ex As ArgumentException
                                                                   ' Invalid day or month values, such as month 13 in a
                                                                   ' numeric range, end up here.
                                                                   Throw New InvoiceDateValidationException("Der Leistungszeitraum enthaelt ein ungueltiges Datum oder einen ungueltigen Monat.")
                                                               Catch ex As FormatException
                                                                   Throw New InvoiceDateValidationException("Das Datum oder Kurzjahr im Leistungszeitraum muss korrigiert werden.")
                                                               End Try
                                                               Return " "
                                                           End Function, options)
            Next
            ' Whatever remains with "bis" or a date or month followed by a dash is an unclosed
            ' range, for example "ab 01.03.2024 -".
            If Regex.IsMatch(candidate, "\bbis\b|(?:\d{1,2}\.\d{1,2}\.(?:\d{4}|\d{2})|" & monthPattern & ")\.?\s*[-–—]", options) Then hasOpenPeriod = True
            ' A single month such as "März 2024" or "3/2024" covers the whole month, from 1 to 31
            ' March 2024.
            For Each value As Match In Regex.Matches(candidate, monthFull & "|(?<![\d/])(?<n>\d{1,2})/(?<z>\d{4})(?!\d)", options)
                Try
                    Dim monthValue = MonthNumber(If(value.Groups("m").Success, value.Groups("m").Value, value.Groups("n").Value))
                    Dim yearValue = Integer.Parse(If(value.Groups("y").Success, value.Groups("y").Value, value.Groups("z").Value), CultureInfo.InvariantCulture)
                    periods.Add(Tuple.Create(New Date(yearValue, monthValue, 1), New Date(yearValue, monthValue, Date.DaysInMonth(yearValue, monthValue))))
                Catch ex As ArgumentException
                    Throw New InvoiceDateValidationException("Der Leistungszeitraum enthaelt einen ungueltigen Monat oder ein ungueltiges Jahr.")
                End Try
            Next
        Next
        ' Tuples compare by value, so the same period mentioned twice counts once.
        Dim uniquePeriods = System.Linq.Enumerable.ToArray(System.Linq.Enumerable.Distinct(periods))
        If Not hasOpenPeriod AndAlso uniquePeriods.Length = 1 Then
            result.BillingPeriodStart = uniquePeriods(0).Item1
            result.BillingPeriodEnd = uniquePeriods(0).Item2
        ElseIf hasOpenPeriod OrElse uniquePeriods.Length > 1 Then
            result.ServiceDate = issueDate
        End If
    End Sub

    ''' <summary>
    ''' A two-digit year is accepted only if it equals the invoice year's last two digits. For
    ''' example, with invoice year 2024, "01.03.24" becomes "01.03.2024", while "01.03.23" throws.
    ''' </summary>
    Private Shared Function PeriodDate(value As String, invoiceYear As Integer) As Date
        Dim parts = value.Split("."c)
        If parts(2).Length = 2 Then
            If Integer.Parse(parts(2), CultureInfo.InvariantCulture) <> invoiceYear Mod 100 Then Throw New FormatException("Unklares Kurzjahr.")
            value = parts(0) & "." & parts(1) & "." & invoiceYear.ToString("0000", CultureInfo.InvariantCulture)
        End If
        Return Date.ParseExact(value, "d.M.yyyy", CultureInfo.InvariantCulture)
    End Function

    Private Shared Function MonthNumber(value As String) As Integer
        Dim numeric As Integer
        ' NumberStyles.None accepts digits only, so "03" gives 3. Any other value is a month name
        ' looked up in Months.
        If Integer.TryParse(value, NumberStyles.None, CultureInfo.InvariantCulture, numeric) Then Return numeric
        Return Months(value)
    End Function
End Class

''' <summary>
''' Kapselt den pruefbaren Nummernkreis-Workflow fuer Report5-Angebote.
''' </summary>
Public NotInheritable Class Report5OfferInvoicePreparation
    ''' <summary>
    ''' Returns the offer's existing invoice number. Otherwise it validates a renumbered copy and
    ''' returns a newly assigned number.
    ''' </summary>
    Public Shared Function Resolve(offer As RenverelInvoiceData, defaults As RenverelInvoiceMappingOptions, invoiceDate As Date, assignNumber As Func(Of Long)) As Long
        If offer Is Nothing OrElse offer.Rows Is Nothing OrElse offer.Rows.Rows.Count = 0 OrElse offer.InvoiceNumber < 0 Then Throw New InvalidOperationException("Angebotsdaten fehlen.")
        ' Every offer line must carry the same RENR as the offer data.
        If System.Linq.Enumerable.Any(System.Data.DataTableExtensions.AsEnumerable(offer.Rows), Function(row) Convert.ToInt64(row("RENR"), CultureInfo.InvariantCulture) <> offer.InvoiceNumber) Then Throw New InvalidOperationException("Angebot enthaelt unterschiedliche Rechnungsnummern.")
        ' An offer that already has an invoice number returns it without calling assignNumber.
        If offer.InvoiceNumber > 0 Then Return offer.InvoiceNumber
        If assignNumber Is Nothing Then Throw New ArgumentNullException(NameOf(assignNumber))
        ' Works on copies, so the offer's tables stay unchanged. The number 1 only satisfies
        ' Create's positive-number check.
        Dim invoiceData As New RenverelInvoiceData() With {.InvoiceNumber = 1, .Rows = offer.Rows.Copy(), .Buyers = offer.Buyers.Copy(), .AdditionalAddresses = offer.AdditionalAddresses.Copy()}
        For Each row As System.Data.DataRow In invoiceData.Rows.Rows
            row("RENR") = invoiceData.InvoiceNumber
            row("Datum") = invoiceDate.Date
        Next
        ' Create and the mapper throw on data that cannot be mapped. The number is therefore drawn
        ' only afterwards, so a failed offer uses up no number.
        Dim prepared = RenverelReport5AutomaticMapping.Create(invoiceData, defaults)
        Dim snapshot As InvoiceSnapshot = New RenverelInvoiceMapper().Create(invoiceData, prepared)
        Dim invoiceNumber = assignNumber.Invoke()
        If invoiceNumber < 0 Then Throw New InvalidOperationException("Ungueltige neue Rechnungsnummer.")
        Return invoiceNumber
    End Function
End Class
