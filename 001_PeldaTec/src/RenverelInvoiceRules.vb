' Turns the rows of a DataTable of stored invoice positions into lines and notes on an
' InvoiceSnapshot, and checks dates and totals; separately it ties a rendered, validated PDF to
' one invoice number. AddRows sorts the rows by position, sorts each row into one of three kinds
' with Classify, resolves units and attaches mapped text rows, then compares the summed stored
' amounts with the invoice totals. ApplyServiceDate always calls ValidateDateText first and only
' then derives ServiceDate from dates in the position text. For the session class, Export fills
' the byte cache, and PrepareStorage accepts only bytes that equal that cache.
Imports System.Data
Imports System.Globalization
Imports System.Text.RegularExpressions

Public NotInheritable Class RenverelInvoiceRules
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Gives "" for a missing column or a DBNull value, so text checks treat both like an empty
    ''' field.
    ''' </summary>
    Private Shared Function Cell(ByVal row As DataRow, ByVal column As String) As String
        If Not row.Table.Columns.Contains(column) OrElse row.IsNull(column) Then Return ""
        Return Convert.ToString(row(column), CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Unlike Cell, a missing column or DBNull throws here, so every numeric field read through it
    ''' is mandatory.
    ''' </summary>
    Private Shared Function Amount(ByVal row As DataRow, ByVal column As String) As Decimal
        If Not row.Table.Columns.Contains(column) OrElse row.IsNull(column) Then Throw New InvalidOperationException("Fehlendes Zahlenfeld: " & column)
        Return Convert.ToDecimal(row(column), CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Accepts CRLF, bare CR or LF, drops blank lines and lines made only of dashes, and joins the
    ''' rest with Environment.NewLine. For example "Pos 1\r\n ---- \r\n\r\nText" becomes "Pos 1", a
    ''' newline, then "Text".
    ''' </summary>
    Public Shared Function CleanText(ByVal text As String) As String
        Dim lineBreak As String = Environment.NewLine
        Dim parts = (If(text, "").Replace(Chr(13) & Chr(10), vbLf).Replace(Chr(13), vbLf)).Split(CChar(vbLf))
        Return String.Join(lineBreak, parts.Where(Function(part) Not String.IsNullOrWhiteSpace(part) AndAlso Not part.Trim().All(Function(c) c = "-"c)))
    End Function

    ''' <summary>
    ''' Artikeltext2 is appended on its own line; when it is empty, the resulting blank line is
    ''' removed by CleanText.
    ''' </summary>
    Public Shared Function Body(ByVal row As DataRow) As String
        Return CleanText([String].Join(Environment.NewLine, Cell(row, "Artikeltext"), Cell(row, "Artikeltext2")))
    End Function

    ''' <summary>
    ''' Returns "footer_note", "explanatory_text" or "priced_line". The two non-priced kinds must
    ''' carry zero net and gross, or the row is rejected.
    ''' </summary>
    Public Shared Function Classify(ByVal row As DataRow) As String
        ' Both amounts are read before the footer test, so a row lacking either amount column
        ' throws even when it is a footer.
        Dim net As Decimal = Amount(row, "Nettobetrag")
        Dim gross As Decimal = Amount(row, "Bruttobetrag")
        ' The end marker is compared as text and may sit in either the article number or the
        ' position number.
        If Cell(row, "Artikel-Nr") = "9999999" OrElse Cell(row, "PosNR") = "9999999" Then
            If net <> 0D OrElse gross <> 0D Then Throw New InvalidOperationException("Schlusszeile mit Betrag.")
            Return "footer_note"
        End If
        ' For example Anzahl 1 with Einzelpreis 0 is a text row, but Anzahl 2 with Einzelpreis 0
        ' falls through to "priced_line" and is later refused by AddRows.
        If Amount(row, "Anzahl") = 1D AndAlso Amount(row, "Einzelpreis") = 0D Then
            If net <> 0D OrElse gross <> 0D Then Throw New InvalidOperationException("Textzeile mit gespeichertem Betrag.")
            Return "explanatory_text"
        End If
        If String.IsNullOrWhiteSpace(Body(row)) Then Throw New InvalidOperationException("Rechnungsposition ohne Beschreibung.")
        Return "priced_line"
    End Function

    ''' <summary>
    ''' Input is trimmed, trailing dots are cut and the result is upper-cased, so "Std." becomes
    ''' "STD" and maps to HUR, and " stk " maps to C62.
    ''' </summary>
    Public Shared Function UnitCode(ByVal rawUnit As String) As String
        Select Case (If(rawUnit, "")).Trim().TrimEnd("."c).ToUpperInvariant()
            Case "STCK", "STK", "STUECK", "STÜCK", "C62", "H87" : Return "C62"
            Case "STD", "STUNDE", "STUNDEN", "H", "HUR" : Return "HUR"
            Case "MONAT", "MONATE", "MON" : Return "MON"
            Case "MT", "MANNTAG", "MANNTAGE", "TAG", "TAGE", "DAY" : Return "DAY"
            ' Any unlisted unit, including an empty one, stops processing rather than defaulting.
            Case Else : Throw New InvalidOperationException("Einheit muss fachlich zugeordnet werden: " & rawUnit)
        End Select
    End Function

    ''' <summary>
    ''' Multiline makes ^ match at the start of every line of the article text, not only the first.
    ''' The checks run in the order HUR, DAY, MON, and the first hit wins, so "Beratung" followed by
    ''' a line "Std. 3" yields HUR whatever the raw unit says.
    ''' </summary>
    Public Shared Function UnitForArticle(ByVal rawUnit As String, ByVal articleText As String) As String
        Dim text = (If(articleText, "")).TrimStart()
        Dim options = RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.CultureInvariant
        If Regex.IsMatch(text, "^[\t ]*(?:Std\.|Std\b|Stunden?\b)", options) Then Return "HUR"
        If Regex.IsMatch(text, "^[\t ]*(?:MT\b|Manntage?\b|Tage?\b)", options) Then Return "DAY"
        If Regex.IsMatch(text, "^[\t ]*Monate?\b", options) Then Return "MON"
        ' Only when no line starts with a unit word does the raw unit decide, and UnitCode throws
        ' if it is unknown.
        Return UnitCode(rawUnit)
    End Function

    ''' <summary>
    ''' When periodContext is Nothing, the position text also serves as the context for the period
    ''' rules in ValidateDateText.
    ''' </summary>
    Public Shared Sub ApplyServiceDate(ByVal invoice As InvoiceSnapshot, ByVal positionText As String, Optional ByVal periodContext As String = Nothing)
        ValidateDateText(invoice, positionText, If(periodContext, positionText))
        ' A billing period needs both ends; having exactly one of them is refused.
        If invoice.BillingPeriodStart.HasValue Xor invoice.BillingPeriodEnd.HasValue Then Throw New InvalidOperationException("Unvollstaendiger Leistungszeitraum.")
        ' With a complete period, ServiceDate must stay empty, and nothing is derived from the
        ' text.
        If invoice.BillingPeriodStart.HasValue Then
            If invoice.ServiceDate.HasValue OrElse invoice.BillingPeriodEnd.Value < invoice.BillingPeriodStart.Value Then Throw New InvalidOperationException("Widerspruechliche Leistungsangaben.")
            Return
        End If
        ' An existing ServiceDate is kept as it is.
        If invoice.ServiceDate.HasValue Then Return
        Dim serviceDates As New List(Of Date)
        Dim invalid = False
        Dim previousLineMentionsAgreement As Boolean
        For Each rawLine As String In (If(positionText, "")).Replace(Chr(13) & Chr(10), vbLf).Split(CChar(vbLf))
            ' Lines naming a contract word, offer, order, purchase order, invoice date or "AB"
            ' plus a number are treated as references to other documents.
            Dim mentionsAgreement As Boolean = Regex.IsMatch(rawLine, "\b(\p{L}*vertrag|Angebot|Auftrag|Bestellung|Rechnungsdatum)\b|\bAB\s*\d+", RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant)
            ' A line starting with "vom" or "v." and a digit right after such a line is taken as
            ' the date of that reference.
            Dim continuesAgreement As Boolean = previousLineMentionsAgreement AndAlso Regex.IsMatch(rawLine, "^\s*(?:vom|v\.)\s*\d", RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant)
            previousLineMentionsAgreement = mentionsAgreement
            ' Reference lines are skipped unless they also say Leistungsdatum. ValidateDateText
            ' keeps at least these same lines, so every date read here has already passed its
            ' checks.
            If (mentionsAgreement OrElse continuesAgreement) AndAlso Not Regex.IsMatch(rawLine, "\bLeistungsdatum\b", RegexOptions.IgnoreCase) Then Continue For
            ' Matches d.m.yyyy or d.m.yy that are not preceded by a digit or dot and not followed
            ' by a digit or ".digit", so parts of "1.2.3.2024" or "01.02.2024.5" are not taken as
            ' dates.
            For Each hit As Match In Regex.Matches(rawLine, "(?<![\d.])(?<day>\d{1,2})\.(?<month>\d{1,2})\.(?<year>\d{4}|\d{2})(?!\d|\.\d)")
                Dim yearText As String = hit.Groups("year").Value
                Dim year As Integer = Integer.Parse(yearText, CultureInfo.InvariantCulture)
                ' A two-digit year counts only when it equals the last two digits of the issue
                ' year; for example "05.03.24" on a 2024 invoice becomes 05.03.2024.
                If yearText.Length = 2 Then
                    If year <> invoice.IssueDate.Year Mod 100 Then invalid = True : Continue For
                    year = invoice.IssueDate.Year
                End If
                Dim value As Date
                ' The exact "d.M.yyyy" parse rejects impossible dates such as 31.02.2024.
                If Date.TryParseExact(hit.Groups("day").Value & "." & hit.Groups("month").Value & "." & year.ToString("0000", CultureInfo.InvariantCulture), "d.M.yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, value) Then serviceDates.Add(value) Else invalid = True
            Next
        Next
        ' The latest date found wins; for example, "04.03.2024" and "07.03.2024" give 07.03.2024.
        ' If nothing is found or a date is flagged invalid, the issue date is used.
        invoice.ServiceDate = If(invalid OrElse serviceDates.Count <= 0, invoice.IssueDate, serviceDates.DefaultIfEmpty(invoice.IssueDate).Max())
    End Sub

    ''' <summary>
    ''' Throws InvoiceDateValidationException when the period, the service date or any date in the
    ''' text lies after the issue date without a recognised reason, or when a date cannot be read.
    ''' </summary>
    Private Shared Sub ValidateDateText(ByVal invoice As InvoiceSnapshot, ByVal text As String, ByVal periodContext As String)
        Dim options = RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant
        Dim hasPeriod As Boolean = invoice.BillingPeriodStart.HasValue AndAlso invoice.BillingPeriodEnd.HasValue
        Dim billingContext As String = If(periodContext, "")
        ' Licence, subscription, term and contract period wording marks the period as an agreed
        ' term that may extend past the invoice date.
        Dim hasServiceTerm As Boolean = Regex.IsMatch(billingContext, "Lizenz|Abonnement|Laufzeit|Vertragszeitraum", options)
        ' Flat-fee or monthly wording marks periodic pricing; "Pauschale" is the only term that
        ' does not say "monthly" itself.
        Dim hasPeriodicPricingContext As Boolean = Regex.IsMatch(billingContext, "Pauschale|\bmtl\.|\bmonatlich\b|\b(?:fuer|für)\s+(?:den\s+)?Monat\b", options)
        Dim hasExplicitServiceTerm As Boolean
        Dim previousLineMentionsAgreement As Boolean
        If hasPeriod Then
            If invoice.BillingPeriodEnd.Value < invoice.BillingPeriodStart.Value Then Throw New InvoiceDateValidationException("Das Ende des Leistungszeitraums liegt vor seinem Anfang.")
            Dim monthStart As New Date(invoice.IssueDate.Year, invoice.IssueDate.Month, 1)
            ' monthEnd is the last day of the month after the issue month; for example, an issue
            ' date of 15.03.2024 gives 01.03.2024 to 30.04.2024.
            Dim monthEnd As Date = monthStart.AddMonths(2).AddDays(-1)
            Dim start As Date = invoice.BillingPeriodStart.Value
            ' True only for a period such as 01.02.2024 to 29.02.2024 that covers exactly one
            ' calendar month.
            Dim hasFullCalendarMonth As Boolean = start.Day = 1 AndAlso invoice.BillingPeriodEnd.Value = New Date(start.Year, start.Month, Date.DaysInMonth(start.Year, start.Month))
            ' A bare "Pauschale" counts as monthly only when the period is a full calendar month;
            ' explicit monthly wording counts for any period.
            Dim hasPeriodicMonthlyPricingContext As Boolean = hasPeriodicPricingContext AndAlso (hasFullCalendarMonth OrElse Regex.IsMatch(billingContext, "\bmtl\.|\bmonatlich\b|\b(?:fuer|für)\s+(?:den\s+)?Monat\b", options))
            ' With a March issue date, a monthly period may start in April but not on 01.05.
            If hasPeriodicMonthlyPricingContext AndAlso invoice.BillingPeriodStart.Value > monthEnd Then Throw New InvoiceDateValidationException("Der Abrechnungsmonat " & invoice.BillingPeriodStart.Value.ToString("MM.yyyy", CultureInfo.InvariantCulture) & " liegt mehr als einen Kalendermonat nach dem Rechnungsmonat " & invoice.IssueDate.ToString("MM.yyyy", CultureInfo.InvariantCulture) & ". Zulaessig ist hoechstens der Folgemonat.")
            ' A periodic period lying wholly inside the issue month and the following month counts
            ' as an explicit term.
            Dim explicitMonthlySummary As Boolean = hasPeriodicPricingContext AndAlso invoice.BillingPeriodStart.Value >= monthStart AndAlso invoice.BillingPeriodEnd.Value <= monthEnd
            ' A contract mention justifies a future end only if the period already started on or
            ' before the issue date.
            Dim containsAgreementReference As Boolean = Regex.IsMatch(billingContext, "Vertrag", options) AndAlso invoice.BillingPeriodStart.Value <= invoice.IssueDate
            hasExplicitServiceTerm = hasServiceTerm OrElse explicitMonthlySummary OrElse containsAgreementReference
            ' A period ending after the issue date needs one of the three reasons above.
            If invoice.BillingPeriodEnd.Value > invoice.IssueDate AndAlso Not hasExplicitServiceTerm Then Throw New InvoiceDateValidationException("Der Leistungszeitraum liegt nach dem Rechnungsdatum und ist nicht als Lizenz- oder Vertragszeitraum erkennbar.")
        ElseIf invoice.ServiceDate.HasValue AndAlso invoice.ServiceDate.Value > invoice.IssueDate Then
            Throw New InvoiceDateValidationException("Das Leistungsdatum liegt nach dem Rechnungsdatum.")
        End If
        Dim mentionsAgreement As Boolean
        Dim continuesAgreement As Boolean
        For Each rawLine As String In (If(text, "")).Replace(Chr(13) & Chr(10), vbLf).Split(CChar(vbLf))
            mentionsAgreement = Regex.IsMatch(rawLine, "\b(\p{L}*vertrag|Angebot|Auftrag|Bestellung|Rechnungsdatum)\b|\bAB\s*\d+", options)
            continuesAgreement = previousLineMentionsAgreement AndAlso Regex.IsMatch(rawLine, "^\s*(?:vom|v\.)\s*\d", options)
            previousLineMentionsAgreement = mentionsAgreement
            ' Reference lines are skipped as in ApplyServiceDate, but here a line is kept if it
            ' names any of the four period terms.
            If (mentionsAgreement OrElse continuesAgreement) AndAlso Not Regex.IsMatch(rawLine, "\b(Leistungsdatum|Leistungszeitraum|Abrechnungszeitraum|Laufzeit)\b", options) Then Continue For
            For Each hit As Match In Regex.Matches(rawLine, "(?<![\d.])(?<d>\d{1,2})\.(?<m>\d{1,2})\.(?<y>\d{4}|\d{2})(?!\d|\.\d)")
                Dim yearText As String = hit.Groups("y").Value : Dim year As Integer = Integer.Parse(yearText, CultureInfo.InvariantCulture)
                If yearText.Length = 2 Then
                    ' Here a mismatched two-digit year throws, asking for the four-digit year
                    ' instead of guessing it.
                    If year <> invoice.IssueDate.Year Mod 100 Then Throw New InvoiceDateValidationException("Das Kurzjahr in " & hit.Value & " weicht vom Rechnungsjahr ab; bitte das Jahr vierstellig pruefen und eintragen.")
                    year = invoice.IssueDate.Year
                End If
                Dim value As Date
                If Not Date.TryParseExact(hit.Groups("d").Value & "." & hit.Groups("m").Value & "." & year.ToString("0000", CultureInfo.InvariantCulture), "d.M.yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, value) Then Throw New InvoiceDateValidationException("Das Datum " & hit.Value & " ist ungueltig.")
                ' Later dates are tolerated only from the period start onward, and only when the
                ' period has an explicit term.
                Dim servicePeriodEnded As Boolean = hasPeriod AndAlso hasExplicitServiceTerm AndAlso value >= invoice.BillingPeriodStart.Value
                ' For example, issue date 15.03.2024 with a licence period from 01.03.2024 to
                ' 31.03.2024 allows 31.03.2024 but rejects 01.04.2024.
                If value > invoice.IssueDate AndAlso (Not servicePeriodEnded OrElse value > invoice.BillingPeriodEnd.Value) Then Throw New InvoiceDateValidationException("Das Leistungsdatum " & hit.Value & " liegt nach dem Rechnungsdatum.")
            Next
        Next
    End Sub

    ''' <summary>
    ''' Fills an empty invoice once. reviewedUnits maps row ids to units that override detection,
    ''' and textTargets maps text-row ids to the priced-row ids those texts describe.
    ''' </summary>
    Public Shared Sub AddRows(ByVal invoice As InvoiceSnapshot, ByVal rows As DataTable, Optional ByVal reviewedUnits As IDictionary(Of String, String) = Nothing, Optional ByVal textTargets As IDictionary(Of String, String) = Nothing)
        If invoice.Lines.Count <> 0 Then Throw New InvalidOperationException("Rechnungspositionen bereits uebernommen.")
        ' An empty filter returns every row, sorted by PosNR, and this order also decides the
        ' order of notes and joined descriptions.
        Dim ordered = rows.[Select]("", "PosNR ASC")
        If ordered.Length = 0 Then Throw New InvalidOperationException("Keine Rechnungszeilen.")
        ' Position numbers are compared as text, so several rows without a PosNR column all yield
        ' "" and count as duplicates.
        If ordered.Select(Function(row) Cell(row, "PosNR")).Distinct().Count() <> ordered.Length Then Throw New InvalidOperationException("Doppelte Positionsnummer.")
        Dim associatedTexts As New Dictionary(Of String, List(Of String))
        If textTargets IsNot Nothing AndAlso textTargets.Count > 0 Then
            ' ToDictionary throws on a repeated id, so row ids must be unique once text mapping is
            ' used.
            Dim sources = ordered.ToDictionary(Function(row) Cell(row, "id"))
            For Each target In textTargets
                If Not sources.ContainsKey(target.Key) OrElse Not sources.ContainsKey(target.Value) Then Throw New InvalidOperationException("Textzuordnung enthaelt unbekannte Quell-ID.")
                ' Every mapping must lead from a text row to a priced row; anything else stops the
                ' import before any line is built.
                If Classify(sources(target.Key)) <> "explanatory_text" OrElse Classify(sources(target.Value)) <> "priced_line" Then Throw New InvalidOperationException("Textzuordnung muss von Textzeile zu berechneter Position fuehren.")
            Next
            For Each row In ordered
                Dim rowId As String = Cell(row, "id")
                If Not textTargets.ContainsKey(rowId) Then Continue For
                Dim targetId As String = textTargets(rowId)
                ' The target entry is created even when the text body is empty, so such a target
                ' still gets a Description, possibly "".
                If Not associatedTexts.ContainsKey(targetId) Then associatedTexts.Add(targetId, New List(Of String))
                Dim associatedText As String = Body(row)
                If associatedText <> "" Then associatedTexts(targetId).Add(associatedText)
            Next
        End If
        Dim sumNet As Decimal, sumGross As Decimal
        For Each row In ordered
            ' The stored invoice number is the row number prefixed with "R"; for example, RENR
            ' 1042 must match "R1042".
            If "R" & Cell(row, "RENR") <> invoice.Number Then Throw New InvalidOperationException("Abweichende Rechnungsnummer.")
            ' The date is parsed with invariant culture and only its date part is compared.
            If DateTime.Parse(Cell(row, "Datum"), CultureInfo.InvariantCulture).Date <> invoice.IssueDate.Date Then Throw New InvalidOperationException("Abweichendes Rechnungsdatum.")
            ' All rows are summed, but Classify forces footer and text rows to zero, so only
            ' priced rows change the totals.
            sumNet += Amount(row, "Nettobetrag") : sumGross += Amount(row, "Bruttobetrag")
            Select Case Classify(row)
                Case "footer_note"
                    Continue For
                Case "explanatory_text"
                    Dim noteText As String = Body(row)
                    ' Text rows mapped to a priced line become its description, not an invoice
                    ' note.
                    If noteText <> "" AndAlso (textTargets Is Nothing OrElse Not textTargets.ContainsKey(Cell(row, "id"))) Then invoice.Notes.Add(noteText)
                    Continue For
                Case "priced_line"
                    ' Zero or negative quantity or price (credits, deductions) is refused here.
                    If Amount(row, "Anzahl") <= 0D OrElse Amount(row, "Einzelpreis") <= 0D Then Throw New InvalidOperationException("Korrektur oder Abzug benoetigt einen eigenen freigegebenen Test.")
                    Dim rawUnit As String = Cell(row, "Einheit")
                    ' A reviewed unit still passes through UnitCode, so it must be a known alias
                    ' or code.
                    Dim unit As String = If(reviewedUnits IsNot Nothing AndAlso reviewedUnits.ContainsKey(Cell(row, "id")), UnitCode(reviewedUnits(Cell(row, "id"))), UnitForArticle(rawUnit, Body(row)))
                    Dim line As New InvoiceLine With {.Name = Body(row), .Quantity = Amount(row, "Anzahl"), .UnitPrice = Amount(row, "Einzelpreis"), .TaxRate = Amount(row, "MWST"), .UnitCode = unit, .SourcePosition = CInt(Cell(row, "PosNR"))}
                    If associatedTexts.ContainsKey(Cell(row, "id")) Then line.Description = [String].Join(Environment.NewLine, associatedTexts(Cell(row, "id")))
                    ' Only 7 and 19 percent are accepted.
                    If line.TaxRate <> 7D AndAlso line.TaxRate <> 19D Then Throw New InvalidOperationException("Nicht freigegebener Steuerfall.")
                    ' The line's computed net must equal the stored Nettobetrag exactly.
                    If line.Net <> Amount(row, "Nettobetrag") Then Throw New InvalidOperationException("Abweichender Positionsbetrag.")
                    invoice.Lines.Add(line)
            End Select
        Next
        If invoice.Lines.Count = 0 Then Throw New InvalidOperationException("Keine berechneten Positionen.")
        ' Only the gross sum is rounded, to two places away from zero; for example 119.005 becomes
        ' 119.01, while net must match the raw sum.
        Dim roundedGross As Decimal = Decimal.Round(sumGross, 2, MidpointRounding.AwayFromZero)
        If invoice.Net <> sumNet OrElse invoice.Gross <> roundedGross Then Throw New InvalidOperationException("Rechnungssummen stimmen nicht mit den gespeicherten Betraegen ueberein.")
    End Sub
End Class

''' <summary>
''' Binds one invoice number to the single validated PDF produced for it, so a report that switched
''' invoices cannot export or store another invoice's bytes.
''' </summary>
Public NotInheritable Class Report5PdfExportSession
    Private ReadOnly number As String
    Private ReadOnly processor As IReport5InvoiceProcessor
    ''' <summary>
    ''' Stays Nothing until the first Export succeeds; a failed render or validation leaves it
    ''' empty, so the next call renders again.
    ''' </summary>
    Private cached As Byte()

    Public Sub New(ByVal invoiceNumber As String, ByVal invoiceProcessor As IReport5InvoiceProcessor)
        If String.IsNullOrWhiteSpace(invoiceNumber) Then Throw New ArgumentException("Rechnungsnummer fehlt.")
        If invoiceProcessor Is Nothing Then Throw New ArgumentNullException(NameOf(invoiceProcessor))
        number = invoiceNumber
        processor = invoiceProcessor
    End Sub

    ''' <summary>
    ''' render runs only on the first successful call; later calls with the same number return the
    ''' cached validated PDF.
    ''' </summary>
    Public Function Export(ByVal currentNumber As String, ByVal render As Func(Of Byte())) As Byte()
        If currentNumber <> number Then Throw New InvalidOperationException("Rechnung wurde waehrend der Ausgabe gewechselt. Bericht neu oeffnen.")
        If cached Is Nothing Then
            Dim generated As Byte() = render()
            If generated Is Nothing OrElse generated.Length = 0 Then Throw New InvalidOperationException("Leere Reporting-PDF.")
            ' The processor receives a copy, so changes it makes to the array do not reach the
            ' rendered bytes.
            Dim validated As Byte() = processor.CreateValidatedPdf(number, DirectCast(generated.Clone(), Byte()))
            If validated Is Nothing OrElse validated.Length = 0 Then Throw New InvalidOperationException("Keine validierte Rechnungs-PDF erzeugt.")
            cached = DirectCast(validated.Clone(), Byte())
        End If
        ' Each caller gets its own copy, so changing the returned array cannot alter the cached
        ' export.
        Return DirectCast(cached.Clone(), Byte())
    End Function

    Public Function PrepareStorage(ByVal currentNumber As String, ByVal exportedBytes As Byte(), ByVal contactId As Long, ByVal issueDate As Date, ByVal fileName As String) As Report5InvoiceStorageDocument
        ' Storage requires a prior Export for the same invoice and bytes equal, byte for byte, to
        ' what Export returned.
        If currentNumber <> number OrElse cached Is Nothing OrElse exportedBytes Is Nothing OrElse Not cached.SequenceEqual(exportedBytes) Then Throw New InvalidOperationException("Ablage benoetigt die unveraenderten, bereits geprueften Exportbytes dieser Rechnung.")
        Return New Report5InvoiceStorageDocument(number, cached, contactId, issueDate, fileName)
    End Function
End Class
