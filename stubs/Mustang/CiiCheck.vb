' Stands in for the Mustang validator's XML check: a Factur-X/ZUGFeRD CII invoice is parsed and checked against the fields its profile requires and the EN 16931 calculation rules.
Imports System.Globalization
Imports System.Text.RegularExpressions

Public Class Finding
    Public Property Severity As String
    Public Property Rule As String
    Public Property Location As String
    Public Property Text As String
End Class

Public Class CiiCheck

    Private Shared ReadOnly Rsm As XNamespace = "urn:un:unece:uncefact:data:standard:CrossIndustryInvoice:100"
    Private Shared ReadOnly Ram As XNamespace = "urn:un:unece:uncefact:data:standard:ReusableAggregateBusinessInformationEntity:100"
    Private Shared ReadOnly Udt As XNamespace = "urn:un:unece:uncefact:data:standard:UnqualifiedDataType:100"
    Private Shared ReadOnly TypeCodes As String() = {"71", "80", "81", "82", "84", "102", "130", "202", "203", "204", "211", "261", "262", "295", "296", "308", "325", "326", "380", "381", "383", "384", "385", "386", "387", "388", "389", "390", "393", "394", "395", "456", "457", "527", "532", "553", "575", "623", "633", "751", "780", "817", "870", "875", "876", "877", "935"}
    Private Shared ReadOnly TaxCategories As String() = {"S", "Z", "E", "AE", "K", "G", "O", "L", "M"}
    Private Const LinesPath As String = "/rsm:CrossIndustryInvoice/rsm:SupplyChainTradeTransaction/ram:IncludedSupplyChainTradeLineItem"
    Private Const SettlementPath As String = "/rsm:CrossIndustryInvoice/rsm:SupplyChainTradeTransaction/ram:ApplicableHeaderTradeSettlement"
    Private Const SummationPath As String = SettlementPath & "/ram:SpecifiedTradeSettlementHeaderMonetarySummation"

    ''' <summary>1 Minimum, 2 Basic WL, 3 Basic, 4 EN 16931 (Comfort, XRechnung), 5 Extended.</summary>
    Public Property Level As Integer
    Public Property Guideline As String = ""
    Public Property ProfileName As String = ""
    Public Property Fired As Integer
    Public ReadOnly Property Findings As New List(Of Finding)

    Public ReadOnly Property Errors As Integer
        Get
            Return Findings.Where(Function(f) f.Severity = "error").Count()
        End Get
    End Property

    ''' <summary>
    ''' This stub checks the parsed tree only against the fields and sums written out below, while
    ''' Mustang's validator also validates the XML against the CII XSD schema and applies the EN
    ''' 16931 Schematron rules, so an invoice that passes here can still fail there.
    ''' </summary>
    Public Sub Check(content As Byte())
        Dim document As XDocument
        Try
            Dim settings As New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Prohibit, .XmlResolver = Nothing}
            Using reader As XmlReader = XmlReader.Create(New MemoryStream(content), settings)
                document = XDocument.Load(reader, LoadOptions.SetLineInfo)
            End Using
        Catch ex As XmlException
            Add("error", "XML-WELLFORMED", "/", "Die Datei ist kein wohlgeformtes XML: " & ex.Message)
            Return
        End Try
        Dim root As XElement = document.Root
        If Not Rule("XML-ROOT", root.Name = Rsm + "CrossIndustryInvoice", "/", "Das Wurzelelement ist " & root.Name.LocalName & " (" & root.Name.NamespaceName & "), erwartet wird rsm:CrossIndustryInvoice.") Then Return

        Guideline = Text(root.Element(Rsm + "ExchangedDocumentContext")?.Element(Ram + "GuidelineSpecifiedDocumentContextParameter")?.Element(Ram + "ID"))
        SetProfile(Guideline)
        If Not Rule("BR-01", Level > 0, "/rsm:CrossIndustryInvoice/rsm:ExchangedDocumentContext/ram:GuidelineSpecifiedDocumentContextParameter/ram:ID", "Unbekannte oder fehlende Spezifikationskennung: '" & Guideline & "'.") Then Return

        Dim header As XElement = root.Element(Rsm + "ExchangedDocument")
        Dim transaction As XElement = root.Element(Rsm + "SupplyChainTradeTransaction")
        Rule("BR-02", Text(header?.Element(Ram + "ID")) <> "", "/rsm:CrossIndustryInvoice/rsm:ExchangedDocument/ram:ID", "Die Rechnungsnummer fehlt.")
        Dim issue As XElement = header?.Element(Ram + "IssueDateTime")?.Element(Udt + "DateTimeString")
        Rule("BR-03", issue IsNot Nothing, "/rsm:CrossIndustryInvoice/rsm:ExchangedDocument/ram:IssueDateTime", "Das Rechnungsdatum fehlt.")
        Dim typeCode As String = Text(header?.Element(Ram + "TypeCode"))
        Rule("BR-04", TypeCodes.Contains(typeCode), "/rsm:CrossIndustryInvoice/rsm:ExchangedDocument/ram:TypeCode", "Der Rechnungstyp '" & typeCode & "' ist kein zulässiger Code.")
        For Each dateString As XElement In root.Descendants(Udt + "DateTimeString").Concat(root.Descendants(Udt + "DateString"))
            Dim value As String = Text(dateString)
            Dim parsed As Date
            Rule("FORMAT-DATE", dateString.Attribute("format")?.Value = "102" AndAlso Date.TryParseExact(value, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, parsed), PathOf(dateString), "Ungültiges Datum '" & value & "' (erwartet Format 102, JJJJMMTT).")
        Next
        If transaction Is Nothing Then
            Add("error", "XML-STRUCTURE", "/rsm:CrossIndustryInvoice", "rsm:SupplyChainTradeTransaction fehlt.")
            Return
        End If

        Dim agreement As XElement = transaction.Element(Ram + "ApplicableHeaderTradeAgreement")
        Dim settlement As XElement = transaction.Element(Ram + "ApplicableHeaderTradeSettlement")
        Dim seller As XElement = agreement?.Element(Ram + "SellerTradeParty")
        Dim buyer As XElement = agreement?.Element(Ram + "BuyerTradeParty")
        Dim agreementPath As String = "/rsm:CrossIndustryInvoice/rsm:SupplyChainTradeTransaction/ram:ApplicableHeaderTradeAgreement"
        Dim currency As String = Text(settlement?.Element(Ram + "InvoiceCurrencyCode"))
        Rule("BR-05", Regex.IsMatch(currency, "^[A-Z]{3}$"), SettlementPath & "/ram:InvoiceCurrencyCode", "Der Währungscode fehlt oder ist ungültig: '" & currency & "'.")
        Rule("BR-06", Text(seller?.Element(Ram + "Name")) <> "", agreementPath & "/ram:SellerTradeParty/ram:Name", "Der Name des Verkäufers fehlt.")
        Rule("BR-07", Text(buyer?.Element(Ram + "Name")) <> "", agreementPath & "/ram:BuyerTradeParty/ram:Name", "Der Name des Käufers fehlt.")
        Rule("BR-08", seller?.Element(Ram + "PostalTradeAddress") IsNot Nothing, agreementPath & "/ram:SellerTradeParty/ram:PostalTradeAddress", "Die Anschrift des Verkäufers fehlt.")
        Rule("BR-09", Regex.IsMatch(Text(seller?.Element(Ram + "PostalTradeAddress")?.Element(Ram + "CountryID")), "^[A-Z]{2}$"), agreementPath & "/ram:SellerTradeParty/ram:PostalTradeAddress/ram:CountryID", "Der Ländercode des Verkäufers fehlt.")
        If Level >= 2 Then
            Rule("BR-10", buyer?.Element(Ram + "PostalTradeAddress") IsNot Nothing, agreementPath & "/ram:BuyerTradeParty/ram:PostalTradeAddress", "Die Anschrift des Käufers fehlt.")
            Rule("BR-11", Regex.IsMatch(Text(buyer?.Element(Ram + "PostalTradeAddress")?.Element(Ram + "CountryID")), "^[A-Z]{2}$"), agreementPath & "/ram:BuyerTradeParty/ram:PostalTradeAddress/ram:CountryID", "Der Ländercode des Käufers fehlt.")
        End If

        ' Lines: required fields and the line amount (quantity x net price per basis quantity, plus line charges, less line allowances).
        Dim lines As List(Of XElement) = transaction.Elements(Ram + "IncludedSupplyChainTradeLineItem").ToList()
        Dim lineSums As New Dictionary(Of String, Decimal)
        Dim lineTotal As Decimal = 0D
        If Level >= 3 Then Rule("BR-16", lines.Count > 0, LinesPath, "Die Rechnung hat keine Position.")
        For i As Integer = 0 To lines.Count - 1
            Dim line As XElement = lines(i)
            Dim at As String = LinesPath & "[" & (i + 1).ToString() & "]"
            Dim lineSettlement As XElement = line.Element(Ram + "SpecifiedLineTradeSettlement")
            Rule("BR-21", Text(line.Element(Ram + "AssociatedDocumentLineDocument")?.Element(Ram + "LineID")) <> "", at & "/ram:AssociatedDocumentLineDocument/ram:LineID", "Die Positionsnummer fehlt.")
            Dim quantityElement As XElement = line.Element(Ram + "SpecifiedLineTradeDelivery")?.Element(Ram + "BilledQuantity")
            Dim quantity As Decimal? = Amount(quantityElement, at & "/ram:SpecifiedLineTradeDelivery/ram:BilledQuantity", False)
            Rule("BR-22", quantity.HasValue, at & "/ram:SpecifiedLineTradeDelivery/ram:BilledQuantity", "Die Menge fehlt.")
            Rule("BR-23", quantityElement IsNot Nothing AndAlso If(quantityElement.Attribute("unitCode")?.Value, "") <> "", at & "/ram:SpecifiedLineTradeDelivery/ram:BilledQuantity/@unitCode", "Die Mengeneinheit fehlt.")
            Dim totalPath As String = at & "/ram:SpecifiedLineTradeSettlement/ram:SpecifiedTradeSettlementLineMonetarySummation/ram:LineTotalAmount"
            Dim total As Decimal? = Amount(lineSettlement?.Element(Ram + "SpecifiedTradeSettlementLineMonetarySummation")?.Element(Ram + "LineTotalAmount"), totalPath, True)
            Rule("BR-24", total.HasValue, totalPath, "Der Nettobetrag der Position fehlt.")
            Rule("BR-25", Text(line.Element(Ram + "SpecifiedTradeProduct")?.Element(Ram + "Name")) <> "", at & "/ram:SpecifiedTradeProduct/ram:Name", "Die Artikelbezeichnung fehlt.")
            Dim lineAgreement As XElement = line.Element(Ram + "SpecifiedLineTradeAgreement")
            Dim netPath As String = at & "/ram:SpecifiedLineTradeAgreement/ram:NetPriceProductTradePrice"
            Dim netPrice As XElement = lineAgreement?.Element(Ram + "NetPriceProductTradePrice")
            Dim price As Decimal? = Amount(netPrice?.Element(Ram + "ChargeAmount"), netPath & "/ram:ChargeAmount", False)
            Rule("BR-26", price.HasValue, netPath & "/ram:ChargeAmount", "Der Nettopreis fehlt.")
            If price.HasValue Then Rule("BR-27", price.Value >= 0D, netPath & "/ram:ChargeAmount", "Der Nettopreis ist negativ.")
            Dim gross As Decimal? = Amount(lineAgreement?.Element(Ram + "GrossPriceProductTradePrice")?.Element(Ram + "ChargeAmount"), at & "/ram:SpecifiedLineTradeAgreement/ram:GrossPriceProductTradePrice/ram:ChargeAmount", False)
            If gross.HasValue Then Rule("BR-28", gross.Value >= 0D, at & "/ram:SpecifiedLineTradeAgreement/ram:GrossPriceProductTradePrice/ram:ChargeAmount", "Der Bruttopreis ist negativ.")
            Dim basis As Decimal? = Amount(netPrice?.Element(Ram + "BasisQuantity"), netPath & "/ram:BasisQuantity", False)
            Dim tax As XElement = lineSettlement?.Element(Ram + "ApplicableTradeTax")
            Dim category As String = Text(tax?.Element(Ram + "CategoryCode"))
            Rule("BR-CO-04", TaxCategories.Contains(category), at & "/ram:SpecifiedLineTradeSettlement/ram:ApplicableTradeTax/ram:CategoryCode", "Die Steuerkategorie der Position fehlt oder ist ungültig: '" & category & "'.")
            Dim rate As Decimal? = Amount(tax?.Element(Ram + "RateApplicablePercent"), at & "/ram:SpecifiedLineTradeSettlement/ram:ApplicableTradeTax/ram:RateApplicablePercent", False)
            CheckRate(category, rate, at & "/ram:SpecifiedLineTradeSettlement/ram:ApplicableTradeTax")
            If quantity.HasValue AndAlso price.HasValue AndAlso total.HasValue Then
                Dim expected As Decimal = quantity.Value * price.Value / If(basis.HasValue AndAlso basis.Value <> 0D, basis.Value, 1D) + AllowanceCharges(lineSettlement, True, Nothing, at) - AllowanceCharges(lineSettlement, False, Nothing, at)
                Rule("CALC-LINE", Math.Abs(Round2(expected) - total.Value) <= 0.01D, totalPath, String.Format(CultureInfo.InvariantCulture, "Der Nettobetrag der Position {0} passt nicht zu Menge x Preis: erwartet {1:0.00}, angegeben {2:0.00}.", i + 1, Round2(expected), total.Value))
            End If
            If total.HasValue Then
                lineTotal += total.Value
                Dim key As String = TaxKey(category, rate)
                lineSums(key) = If(lineSums.ContainsKey(key), lineSums(key), 0D) + total.Value
            End If
        Next

        ' Header: allowances and charges, the tax breakdown and the totals.
        Dim summation As XElement = settlement?.Element(Ram + "SpecifiedTradeSettlementHeaderMonetarySummation")
        If Not Rule("BR-CO-SUMMATION", summation IsNot Nothing, SummationPath, "Die Summen der Rechnung fehlen.") Then Return
        Dim sumLine As Decimal? = Amount(summation.Element(Ram + "LineTotalAmount"), SummationPath & "/ram:LineTotalAmount", True)
        Dim sumCharge As Decimal? = Amount(summation.Element(Ram + "ChargeTotalAmount"), SummationPath & "/ram:ChargeTotalAmount", True)
        Dim sumAllowance As Decimal? = Amount(summation.Element(Ram + "AllowanceTotalAmount"), SummationPath & "/ram:AllowanceTotalAmount", True)
        Dim sumBasis As Decimal? = Amount(summation.Element(Ram + "TaxBasisTotalAmount"), SummationPath & "/ram:TaxBasisTotalAmount", True)
        Dim grand As Decimal? = Amount(summation.Element(Ram + "GrandTotalAmount"), SummationPath & "/ram:GrandTotalAmount", True)
        Dim prepaid As Decimal? = Amount(summation.Element(Ram + "TotalPrepaidAmount"), SummationPath & "/ram:TotalPrepaidAmount", True)
        Dim rounding As Decimal? = Amount(summation.Element(Ram + "RoundingAmount"), SummationPath & "/ram:RoundingAmount", True)
        Dim due As Decimal? = Amount(summation.Element(Ram + "DuePayableAmount"), SummationPath & "/ram:DuePayableAmount", True)
        Dim taxTotals As List(Of XElement) = summation.Elements(Ram + "TaxTotalAmount").ToList()
        Dim taxTotalElement As XElement = taxTotals.FirstOrDefault(Function(t) t.Attribute("currencyID")?.Value = currency)
        Dim taxTotal As Decimal? = Amount(taxTotalElement, SummationPath & "/ram:TaxTotalAmount", True)
        For Each t As XElement In taxTotals
            Rule("BR-CO-TAXCURRENCY", If(t.Attribute("currencyID")?.Value, "") <> "", SummationPath & "/ram:TaxTotalAmount/@currencyID", "Die Steuersumme nennt keine Währung.")
        Next
        If taxTotals.Count > 0 Then Rule("BR-CO-TAXCURRENCY", taxTotalElement IsNot Nothing, SummationPath & "/ram:TaxTotalAmount/@currencyID", "Keine Steuersumme in der Rechnungswährung " & currency & ".")
        If Level >= 2 Then Rule("BR-12", sumLine.HasValue, SummationPath & "/ram:LineTotalAmount", "Die Summe der Positionen fehlt.")
        Rule("BR-13", sumBasis.HasValue, SummationPath & "/ram:TaxBasisTotalAmount", "Der Gesamtbetrag ohne Umsatzsteuer fehlt.")
        Rule("BR-14", grand.HasValue, SummationPath & "/ram:GrandTotalAmount", "Der Gesamtbetrag mit Umsatzsteuer fehlt.")
        Rule("BR-15", due.HasValue, SummationPath & "/ram:DuePayableAmount", "Der fällige Betrag fehlt.")

        Dim allowances As Decimal = AllowanceCharges(settlement, False, Nothing, SettlementPath)
        Dim charges As Decimal = AllowanceCharges(settlement, True, Nothing, SettlementPath)
        If Level >= 3 AndAlso sumLine.HasValue Then Rule("BR-CO-10", sumLine.Value = lineTotal, SummationPath & "/ram:LineTotalAmount", Money("Die Summe der Positionen {0} ist nicht die Summe der Positionsbeträge {1}.", sumLine.Value, lineTotal))
        If sumAllowance.HasValue OrElse allowances <> 0D Then Rule("BR-CO-11", If(sumAllowance, 0D) = allowances, SummationPath & "/ram:AllowanceTotalAmount", Money("Die Summe der Nachlässe {0} ist nicht die Summe der Nachlässe auf Belegebene {1}.", If(sumAllowance, 0D), allowances))
        If sumCharge.HasValue OrElse charges <> 0D Then Rule("BR-CO-12", If(sumCharge, 0D) = charges, SummationPath & "/ram:ChargeTotalAmount", Money("Die Summe der Zuschläge {0} ist nicht die Summe der Zuschläge auf Belegebene {1}.", If(sumCharge, 0D), charges))
        If Level >= 2 AndAlso sumLine.HasValue AndAlso sumBasis.HasValue Then
            Dim expectedBasis As Decimal = sumLine.Value - If(sumAllowance, 0D) + If(sumCharge, 0D)
            Rule("BR-CO-13", sumBasis.Value = expectedBasis, SummationPath & "/ram:TaxBasisTotalAmount", Money("Der Gesamtbetrag ohne Umsatzsteuer {0} ist nicht Positionen - Nachlässe + Zuschläge = {1}.", sumBasis.Value, expectedBasis))
        End If

        Dim taxes As List(Of XElement) = If(settlement?.Elements(Ram + "ApplicableTradeTax").ToList(), New List(Of XElement))
        If Level >= 2 Then Rule("BR-CO-18", taxes.Count > 0, SettlementPath & "/ram:ApplicableTradeTax", "Die Aufschlüsselung der Umsatzsteuer fehlt.")
        Dim calculatedSum As Decimal = 0D
        Dim breakdownKeys As New HashSet(Of String)
        For i As Integer = 0 To taxes.Count - 1
            Dim tax As XElement = taxes(i)
            Dim at As String = SettlementPath & "/ram:ApplicableTradeTax[" & (i + 1).ToString() & "]"
            Dim basisAmount As Decimal? = Amount(tax.Element(Ram + "BasisAmount"), at & "/ram:BasisAmount", True)
            Dim calculated As Decimal? = Amount(tax.Element(Ram + "CalculatedAmount"), at & "/ram:CalculatedAmount", True)
            Dim category As String = Text(tax.Element(Ram + "CategoryCode"))
            Dim rate As Decimal? = Amount(tax.Element(Ram + "RateApplicablePercent"), at & "/ram:RateApplicablePercent", False)
            Rule("BR-45", basisAmount.HasValue, at & "/ram:BasisAmount", "Der Steuerbemessungsbetrag fehlt.")
            Rule("BR-46", calculated.HasValue, at & "/ram:CalculatedAmount", "Der Steuerbetrag fehlt.")
            Rule("BR-47", TaxCategories.Contains(category), at & "/ram:CategoryCode", "Die Steuerkategorie fehlt oder ist ungültig: '" & category & "'.")
            Rule("BR-TYPE-VAT", Text(tax.Element(Ram + "TypeCode")) = "VAT", at & "/ram:TypeCode", "Die Steuerart muss VAT sein.")
            If category <> "O" Then Rule("BR-48", rate.HasValue, at & "/ram:RateApplicablePercent", "Der Steuersatz fehlt.")
            CheckRate(category, rate, at)
            If category = "E" OrElse category = "AE" OrElse category = "K" OrElse category = "G" OrElse category = "O" Then
                Rule("BR-" & If(category = "K", "IC", category) & "-10", Text(tax.Element(Ram + "ExemptionReason")) <> "" OrElse Text(tax.Element(Ram + "ExemptionReasonCode")) <> "", at, "Für die Steuerkategorie " & category & " fehlt der Befreiungsgrund.")
            End If
            If basisAmount.HasValue AndAlso calculated.HasValue Then
                Dim expectedTax As Decimal = Round2(basisAmount.Value * If(rate, 0D) / 100D)
                Rule("BR-CO-17", Math.Abs(expectedTax - calculated.Value) <= 0.01D, at & "/ram:CalculatedAmount", Money("Der Steuerbetrag {0} ist nicht Bemessungsbetrag x Steuersatz = {1}.", calculated.Value, expectedTax))
            End If
            If calculated.HasValue Then calculatedSum += calculated.Value
            Dim key As String = TaxKey(category, rate)
            breakdownKeys.Add(key)
            If Level >= 3 AndAlso basisAmount.HasValue Then
                Dim expectedBasis As Decimal = If(lineSums.ContainsKey(key), lineSums(key), 0D) + AllowanceCharges(settlement, True, key, SettlementPath) - AllowanceCharges(settlement, False, key, SettlementPath)
                Rule("BR-" & If(category = "K", "IC", category) & "-08", basisAmount.Value = expectedBasis, at & "/ram:BasisAmount", Money("Der Bemessungsbetrag " & Describe(key) & " {0} ist nicht die Summe der Positionen und Zu-/Abschläge dieses Satzes {1}.", basisAmount.Value, expectedBasis))
            End If
        Next
        If Level >= 3 Then
            For Each key As String In lineSums.Keys
                Rule("BR-CO-BREAKDOWN", breakdownKeys.Contains(key), SettlementPath & "/ram:ApplicableTradeTax", "Für " & Describe(key) & " gibt es Positionen, aber keine Steueraufschlüsselung.")
            Next
        End If
        If Level >= 2 AndAlso taxes.Count > 0 Then Rule("BR-CO-14", If(taxTotal, 0D) = calculatedSum, SummationPath & "/ram:TaxTotalAmount", Money("Die Steuersumme {0} ist nicht die Summe der Steuerbeträge {1}.", If(taxTotal, 0D), calculatedSum))
        If grand.HasValue AndAlso sumBasis.HasValue Then Rule("BR-CO-15", grand.Value = sumBasis.Value + If(taxTotal, 0D), SummationPath & "/ram:GrandTotalAmount", Money("Der Gesamtbetrag {0} ist nicht Nettobetrag + Steuer = {1}.", grand.Value, sumBasis.Value + If(taxTotal, 0D)))
        If due.HasValue AndAlso grand.HasValue Then Rule("BR-CO-16", due.Value = grand.Value - If(prepaid, 0D) + If(rounding, 0D), SummationPath & "/ram:DuePayableAmount", Money("Der fällige Betrag {0} ist nicht Gesamtbetrag - Anzahlungen + Rundung = {1}.", due.Value, grand.Value - If(prepaid, 0D) + If(rounding, 0D)))
        If Level >= 2 AndAlso due.HasValue AndAlso due.Value > 0D Then
            Dim terms As List(Of XElement) = settlement.Elements(Ram + "SpecifiedTradePaymentTerms").ToList()
            Rule("BR-CO-25", terms.Any(Function(t) t.Element(Ram + "DueDateDateTime") IsNot Nothing OrElse Text(t.Element(Ram + "Description")) <> ""), SettlementPath & "/ram:SpecifiedTradePaymentTerms", "Bei einem fälligen Betrag über 0 fehlen Fälligkeitsdatum und Zahlungsbedingungen.")
        End If
        If Level >= 2 AndAlso (lineSums.Keys.Any(Function(k) k.StartsWith("S|")) OrElse breakdownKeys.Any(Function(k) k.StartsWith("S|"))) Then
            Dim registrations As IEnumerable(Of String) = If(seller?.Elements(Ram + "SpecifiedTaxRegistration").Select(Function(r) If(r.Element(Ram + "ID")?.Attribute("schemeID")?.Value, "")), Enumerable.Empty(Of String)())
            Dim representative As Boolean = agreement?.Element(Ram + "SellerTaxRepresentativeTradeParty") IsNot Nothing
            Rule("BR-S-02", representative OrElse registrations.Any(Function(s) s = "VA" OrElse s = "FC"), agreementPath & "/ram:SellerTradeParty/ram:SpecifiedTaxRegistration", "Bei Umsatzsteuer nach Normalsatz fehlt die USt-IdNr. oder Steuernummer des Verkäufers.")
        End If
    End Sub

    Private Sub SetProfile(id As String)
        Dim value As String = id.Trim()
        If value = "urn:factur-x.eu:1p0:minimum" OrElse value = "urn:zugferd.de:2p0:minimum" Then
            Level = 1 : ProfileName = "MINIMUM"
        ElseIf value = "urn:factur-x.eu:1p0:basicwl" OrElse value = "urn:zugferd.de:2p0:basicwl" Then
            Level = 2 : ProfileName = "BASIC WL"
        ElseIf value = "urn:cen.eu:en16931:2017#compliant#urn:factur-x.eu:1p0:basic" OrElse value = "urn:cen.eu:en16931:2017#compliant#urn:zugferd.de:2p0:basic" Then
            Level = 3 : ProfileName = "BASIC"
        ElseIf value = "urn:cen.eu:en16931:2017" Then
            Level = 4 : ProfileName = "EN 16931"
        ElseIf value.StartsWith("urn:cen.eu:en16931:2017#compliant#urn:xeinkauf.de:kosit:xrechnung_", StringComparison.Ordinal) Then
            Level = 4 : ProfileName = "XRECHNUNG"
        ElseIf value = "urn:cen.eu:en16931:2017#conformant#urn:factur-x.eu:1p0:extended" OrElse value = "urn:cen.eu:en16931:2017#conformant#urn:zugferd.de:2p0:extended" Then
            Level = 5 : ProfileName = "EXTENDED"
        End If
    End Sub

    Private Sub CheckRate(category As String, rate As Decimal?, at As String)
        Select Case category
            Case "S"
                Rule("BR-S-05", rate.HasValue AndAlso rate.Value > 0D, at & "/ram:RateApplicablePercent", "Beim Normalsatz (S) muss der Steuersatz größer als 0 sein.")
            Case "Z", "E", "AE", "K", "G"
                Rule("BR-" & If(category = "K", "IC", category) & "-05", rate.HasValue AndAlso rate.Value = 0D, at & "/ram:RateApplicablePercent", "Bei der Steuerkategorie " & category & " muss der Steuersatz 0 sein.")
            Case "O"
                Rule("BR-O-05", Not rate.HasValue, at & "/ram:RateApplicablePercent", "Bei nicht steuerbaren Umsätzen (O) darf kein Steuersatz stehen.")
        End Select
    End Sub

    ''' <summary>The sum of the allowances (charge = False) or charges under an element, for one tax key or all.</summary>
    Private Function AllowanceCharges(parent As XElement, charge As Boolean, key As String, at As String) As Decimal
        Dim sum As Decimal = 0D
        If parent Is Nothing Then Return sum
        For Each item As XElement In parent.Elements(Ram + "SpecifiedTradeAllowanceCharge")
            Dim indicator As String = Text(item.Element(Ram + "ChargeIndicator")?.Element(Udt + "Indicator")).ToLowerInvariant()
            If (indicator = "true") <> charge Then Continue For
            If key IsNot Nothing Then
                Dim tax As XElement = item.Element(Ram + "CategoryTradeTax")
                Dim rate As Decimal? = Amount(tax?.Element(Ram + "RateApplicablePercent"), at & "/ram:SpecifiedTradeAllowanceCharge/ram:CategoryTradeTax/ram:RateApplicablePercent", False)
                If TaxKey(Text(tax?.Element(Ram + "CategoryCode")), rate) <> key Then Continue For
            End If
            sum += If(Amount(item.Element(Ram + "ActualAmount"), at & "/ram:SpecifiedTradeAllowanceCharge/ram:ActualAmount", True), 0D)
        Next
        Return sum
    End Function

    Private Shared Function TaxKey(category As String, rate As Decimal?) As String
        Return category & "|" & If(rate.HasValue, rate.Value.ToString("0.00", CultureInfo.InvariantCulture), "")
    End Function

    Private Shared Function Describe(key As String) As String
        Dim parts As String() = key.Split("|"c)
        Return "Kategorie " & parts(0) & If(parts(1) <> "", " " & parts(1) & " %", "")
    End Function

    Private Shared Function Round2(value As Decimal) As Decimal
        Return Math.Round(value, 2, MidpointRounding.AwayFromZero)
    End Function

    Private Shared Function Money(format As String, a As Decimal, b As Decimal) As String
        Return String.Format(CultureInfo.InvariantCulture, format, a.ToString("0.00", CultureInfo.InvariantCulture), b.ToString("0.00", CultureInfo.InvariantCulture))
    End Function

    Private Shared Function Text(element As XElement) As String
        Return If(element Is Nothing, "", element.Value.Trim())
    End Function

    ''' <summary>A number of the element, or Nothing when it is missing; a malformed number, or an amount with more than two decimals, is an error.</summary>
    Private Function Amount(element As XElement, at As String, isAmount As Boolean) As Decimal?
        If element Is Nothing Then Return Nothing
        Dim value As Decimal
        Dim raw As String = element.Value.Trim()
        If Not Rule("FORMAT-NUMBER", Regex.IsMatch(raw, "^[+-]?\d+(\.\d+)?$") AndAlso Decimal.TryParse(raw, NumberStyles.AllowLeadingSign Or NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, value), at, "Ungültige Zahl '" & raw & "'.") Then Return Nothing
        If isAmount Then Rule("BR-DEC", Not raw.Contains(".") OrElse raw.Length - raw.IndexOf("."c) - 1 <= 2, at, "Der Betrag '" & raw & "' hat mehr als zwei Nachkommastellen.")
        Return value
    End Function

    Private Function Rule(id As String, ok As Boolean, at As String, message As String) As Boolean
        Fired += 1
        If Not ok Then Add("error", id, at, message)
        Return ok
    End Function

    Public Sub Add(severity As String, id As String, at As String, message As String)
        If Findings.Any(Function(f) f.Rule = id AndAlso f.Location = at AndAlso f.Text = message) Then Return
        Findings.Add(New Finding With {.Severity = severity, .Rule = id, .Location = at, .Text = message})
    End Sub

    Private Shared Function PathOf(element As XElement) As String
        Dim parts As New List(Of String)
        Dim current As XElement = element
        While current IsNot Nothing
            Dim prefix As String = If(current.Name.Namespace = Rsm, "rsm:", If(current.Name.Namespace = Ram, "ram:", If(current.Name.Namespace = Udt, "udt:", "")))
            parts.Insert(0, prefix & current.Name.LocalName)
            current = current.Parent
        End While
        Return "/" & String.Join("/", parts)
    End Function

End Class
