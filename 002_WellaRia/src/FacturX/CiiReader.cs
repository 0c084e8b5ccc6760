/*
 * Parses Cross Industry Invoice XML into a FacturXInvoice, following the element paths CiiWriter
 * produces. Read loads the stream into an XmlDocument, binds the writer's namespace constants to
 * prefixes, then walks the header, line items, agreement, delivery and settlement. Optional blocks
 * that are absent leave their fields at defaults. Every look-up goes through Nodes, which turns
 * missing elements into null and parses trimmed text as invariant-culture decimals and yyyyMMdd
 * dates. Missing root, header or trade transaction throws InvalidDataException. Cash-discount
 * lines in payment terms are split back out of the description text.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Xml;

namespace WellaRia.FacturX
{
    /// <summary>
    /// Reads Cross Industry Invoice XML, as CiiWriter writes it, back into a FacturXInvoice.
    /// </summary>
    internal static class CiiReader
    {
        /// <summary>
        /// Matches one discount line as the writer's _TermsText emits it.
        /// "#SKONTO#TAGE=14#PROZENT=2.00#BASISBETRAG=100.00#" gives days 14, percent 2.00 and basis
        /// 100.00. The basis part is optional, trailing whitespace is tolerated, and percent and
        /// basis may be negative with a dot as decimal separator.
        /// </summary>
        private static readonly Regex _Skonto = new Regex(
            @"^#SKONTO#TAGE=(?<days>\d+)#PROZENT=(?<percent>-?\d+(?:\.\d+)?)#(?:BASISBETRAG=(?<basis>-?\d+(?:\.\d+)?)#)?\s*$",
            RegexOptions.CultureInvariant);

        internal static FacturXInvoice Read(Stream stream)
        {
            // With DTD processing prohibited, a document carrying a DOCTYPE makes Load throw an
            // XmlException, and the null resolvers mean no external resource is fetched while
            // loading.
            var doc = new XmlDocument { XmlResolver = null };
            using (var reader = XmlReader.Create(stream, new XmlReaderSettings { DtdProcessing = DtdProcessing.Prohibit, XmlResolver = null }))
                doc.Load(reader);

            var ns = new XmlNamespaceManager(doc.NameTable);
            ns.AddNamespace("rsm", CiiWriter.Rsm);
            ns.AddNamespace("ram", CiiWriter.Ram);
            ns.AddNamespace("udt", CiiWriter.Udt);
            ns.AddNamespace("qdt", CiiWriter.Qdt);

            // The path is absolute, so a root element with another name or namespace is rejected
            // before any field is read.
            var root = doc.SelectSingleNode("/rsm:CrossIndustryInvoice", ns)
                ?? throw new InvalidDataException("Not a Cross Industry Invoice document.");
            var r = new Nodes(ns);
            var invoice = new FacturXInvoice();

            invoice.BusinessProcess = r.Text(root, "rsm:ExchangedDocumentContext/ram:BusinessProcessSpecifiedDocumentContextParameter/ram:ID");
            string? guideline = r.Text(root, "rsm:ExchangedDocumentContext/ram:GuidelineSpecifiedDocumentContextParameter/ram:ID");
            // Every version and profile pair is compared, and the last one whose id equals the
            // document's is kept; with no match LoadedVersion and LoadedProfile keep their
            // defaults. GuidelineId gives the same id for each version other than Version2, so
            // several versions can match and the one enumerated last wins.
            foreach (ZUGFeRDVersion version in Enum.GetValues(typeof(ZUGFeRDVersion)))
                foreach (Profile profile in Enum.GetValues(typeof(Profile)))
                    if (CiiWriter.GuidelineId(version, profile) == guideline)
                    {
                        invoice.LoadedVersion = version;
                        invoice.LoadedProfile = profile;
                    }

            var header = root.SelectSingleNode("rsm:ExchangedDocument", ns)
                ?? throw new InvalidDataException("The document header is missing.");
            // A missing number becomes an empty string and a missing issue date becomes
            // DateTime.MinValue. A missing type code leaves Type at its default.
            invoice.InvoiceNo = r.Text(header, "ram:ID") ?? "";
            var typeCode = r.Text(header, "ram:TypeCode");
            if (typeCode != null) invoice.Type = EnumCodes.Parse<InvoiceType>(typeCode);
            invoice.InvoiceDate = r.Date(header, "ram:IssueDateTime/udt:DateTimeString") ?? DateTime.MinValue;
            foreach (XmlNode note in r.All(header, "ram:IncludedNote"))
                invoice.AddNote(r.Text(note, "ram:Content") ?? "", r.Text(note, "ram:SubjectCode"));

            var transaction = root.SelectSingleNode("rsm:SupplyChainTradeTransaction", ns)
                ?? throw new InvalidDataException("The trade transaction is missing.");
            // Lines keep document order, which the writer takes from TradeLineItems, so indexes
            // line up across a round trip.
            foreach (XmlNode line in r.All(transaction, "ram:IncludedSupplyChainTradeLineItem"))
                invoice.TradeLineItems.Add(_ReadLine(r, line));

            var agreement = transaction.SelectSingleNode("ram:ApplicableHeaderTradeAgreement", ns);
            if (agreement != null)
            {
                // BuyerReference is read into ReferenceOrderNo, the property the writer takes it
                // from.
                invoice.ReferenceOrderNo = r.Text(agreement, "ram:BuyerReference");
                // _ReadParty returns null for an absent party element, so Seller and Buyer are
                // non-null only when their element exists.
                invoice.Seller = _ReadParty(r, agreement.SelectSingleNode("ram:SellerTradeParty", ns));
                invoice.Buyer = _ReadParty(r, agreement.SelectSingleNode("ram:BuyerTradeParty", ns));
                invoice.OrderNo = r.Text(agreement, "ram:BuyerOrderReferencedDocument/ram:IssuerAssignedID");
            }

            var delivery = transaction.SelectSingleNode("ram:ApplicableHeaderTradeDelivery", ns);
            if (delivery != null)
            {
                invoice.ShipTo = _ReadParty(r, delivery.SelectSingleNode("ram:ShipToTradeParty", ns));
                invoice.ActualDeliveryDate = r.Date(delivery, "ram:ActualDeliverySupplyChainEvent/ram:OccurrenceDateTime/udt:DateTimeString");
            }

            var settlement = transaction.SelectSingleNode("ram:ApplicableHeaderTradeSettlement", ns);
            if (settlement != null)
                _ReadSettlement(r, settlement, invoice);

            return invoice;
        }

        private static TradeLineItem _ReadLine(Nodes r, XmlNode line)
        {
            // The unit comes from the unitCode attribute. GetAttribute gives an empty string when
            // the attribute is missing, and both that case and a missing BilledQuantity element
            // fall back to C62.
            var billed = line.SelectSingleNode("ram:SpecifiedLineTradeDelivery/ram:BilledQuantity", r.Ns);
            string? unit = (billed as XmlElement)?.GetAttribute("unitCode");
            // Absent optional fields stay null. Line id, billed quantity, tax percent and line
            // total fall back to empty or zero, and a missing tax type code is read as VAT.
            return new TradeLineItem
            {
                LineID = r.Text(line, "ram:AssociatedDocumentLineDocument/ram:LineID") ?? "",
                Comment = r.Text(line, "ram:AssociatedDocumentLineDocument/ram:IncludedNote/ram:Content"),
                Name = r.Text(line, "ram:SpecifiedTradeProduct/ram:Name"),
                GrossUnitPrice = r.Decimal(line, "ram:SpecifiedLineTradeAgreement/ram:GrossPriceProductTradePrice/ram:ChargeAmount"),
                NetUnitPrice = r.Decimal(line, "ram:SpecifiedLineTradeAgreement/ram:NetPriceProductTradePrice/ram:ChargeAmount"),
                UnitQuantity = r.Decimal(line, "ram:SpecifiedLineTradeAgreement/ram:NetPriceProductTradePrice/ram:BasisQuantity"),
                BilledQuantity = r.Decimal(line, "ram:SpecifiedLineTradeDelivery/ram:BilledQuantity") ?? 0m,
                UnitCode = string.IsNullOrEmpty(unit) ? QuantityCodes.C62 : EnumCodes.Parse<QuantityCodes>(unit!),
                TaxType = EnumCodes.Parse<TaxTypes>(r.Text(line, "ram:SpecifiedLineTradeSettlement/ram:ApplicableTradeTax/ram:TypeCode") ?? "VAT"),
                TaxCategoryCode = EnumCodes.Parse<TaxCategoryCodes>(r.Text(line, "ram:SpecifiedLineTradeSettlement/ram:ApplicableTradeTax/ram:CategoryCode") ?? ""),
                TaxPercent = r.Decimal(line, "ram:SpecifiedLineTradeSettlement/ram:ApplicableTradeTax/ram:RateApplicablePercent") ?? 0m,
                BillingPeriodStart = r.Date(line, "ram:SpecifiedLineTradeSettlement/ram:BillingSpecifiedPeriod/ram:StartDateTime/udt:DateTimeString"),
                BillingPeriodEnd = r.Date(line, "ram:SpecifiedLineTradeSettlement/ram:BillingSpecifiedPeriod/ram:EndDateTime/udt:DateTimeString"),
                LineTotalAmount = r.Decimal(line, "ram:SpecifiedLineTradeSettlement/ram:SpecifiedTradeSettlementLineMonetarySummation/ram:LineTotalAmount") ?? 0m
            };
        }

        private static Party? _ReadParty(Nodes r, XmlNode? node)
        {
            // A missing node yields null instead of an empty party, so an absent ShipTo stays null
            // after loading.
            if (node == null) return null;
            var party = new Party
            {
                ID = r.Text(node, "ram:ID"),
                GlobalID = r.Text(node, "ram:GlobalID"),
                GlobalIDSchemeID = r.Attribute(node, "ram:GlobalID", "schemeID"),
                Name = r.Text(node, "ram:Name"),
                LegalOrganizationID = r.Text(node, "ram:SpecifiedLegalOrganization/ram:ID"),
                Postcode = r.Text(node, "ram:PostalTradeAddress/ram:PostcodeCode"),
                Street = r.Text(node, "ram:PostalTradeAddress/ram:LineOne"),
                AddressLineTwo = r.Text(node, "ram:PostalTradeAddress/ram:LineTwo"),
                AddressLineThree = r.Text(node, "ram:PostalTradeAddress/ram:LineThree"),
                City = r.Text(node, "ram:PostalTradeAddress/ram:CityName"),
                CountrySubdivision = r.Text(node, "ram:PostalTradeAddress/ram:CountrySubDivisionName"),
                ElectronicAddress = r.Text(node, "ram:URIUniversalCommunication/ram:URIID")
            };
            // Country and address scheme are parsed only when present; otherwise the enum
            // properties keep their defaults.
            var country = r.Text(node, "ram:PostalTradeAddress/ram:CountryID");
            if (country != null) party.Country = EnumCodes.Parse<CountryCodes>(country);
            var scheme = r.Attribute(node, "ram:URIUniversalCommunication/ram:URIID", "schemeID");
            if (scheme != null) party.ElectronicAddressScheme = EnumCodes.Parse<ElectronicAddressSchemeIdentifiers>(scheme);
            // Each registration ID element adds one entry in document order, pairing its trimmed
            // text with its parsed schemeID attribute.
            foreach (XmlNode registration in r.All(node, "ram:SpecifiedTaxRegistration/ram:ID"))
                party.TaxRegistrations.Add(new TaxRegistration
                {
                    ID = registration.InnerText.Trim(),
                    SchemeID = EnumCodes.Parse<TaxRegistrationSchemeID>(((XmlElement)registration).GetAttribute("schemeID"))
                });
            return party;
        }

        private static void _ReadSettlement(Nodes r, XmlNode settlement, FacturXInvoice invoice)
        {
            invoice.SepaCreditorIdentifier = r.Text(settlement, "ram:CreditorReferenceID");
            invoice.PaymentReference = r.Text(settlement, "ram:PaymentReference");
            var currency = r.Text(settlement, "ram:InvoiceCurrencyCode");
            if (currency != null) invoice.Currency = EnumCodes.Parse<CurrencyCodes>(currency);

            // The writer emits one payment means per creditor account with a shared type code.
            // Here each means overwrites PaymentMeansTypeCode, so the last one wins, and each
            // account found is appended. Only IBAN and proprietary ID come back, since the writer
            // writes nothing else for an account.
            foreach (XmlNode means in r.All(settlement, "ram:SpecifiedTradeSettlementPaymentMeans"))
            {
                var code = r.Text(means, "ram:TypeCode");
                if (code != null) invoice.PaymentMeansTypeCode = EnumCodes.Parse<PaymentMeansTypeCodes>(code);
                var account = means.SelectSingleNode("ram:PayeePartyCreditorFinancialAccount", r.Ns);
                if (account != null)
                    invoice.CreditorBankAccounts.Add(new BankAccount
                    {
                        IBAN = r.Text(account, "ram:IBANID"),
                        ID = r.Text(account, "ram:ProprietaryID")
                    });
            }

            // Tax rows are appended in document order. An absent due-date type code stays null
            // instead of being parsed.
            foreach (XmlNode tax in r.All(settlement, "ram:ApplicableTradeTax"))
            {
                var dueDateType = r.Text(tax, "ram:DueDateTypeCode");
                // The tax point date is read from udt:DateString, the element the writer uses for
                // it, not from DateTimeString.
                invoice.Taxes.Add(new TradeTax
                {
                    TaxAmount = r.Decimal(tax, "ram:CalculatedAmount") ?? 0m,
                    TypeCode = EnumCodes.Parse<TaxTypes>(r.Text(tax, "ram:TypeCode") ?? ""),
                    ExemptionReason = r.Text(tax, "ram:ExemptionReason"),
                    BasisAmount = r.Decimal(tax, "ram:BasisAmount") ?? 0m,
                    CategoryCode = EnumCodes.Parse<TaxCategoryCodes>(r.Text(tax, "ram:CategoryCode") ?? ""),
                    ExemptionReasonCode = r.Text(tax, "ram:ExemptionReasonCode"),
                    TaxPointDate = r.Date(tax, "ram:TaxPointDate/udt:DateString"),
                    DueDateTypeCode = dueDateType == null ? (DateTypeCodes?)null : EnumCodes.Parse<DateTypeCodes>(dueDateType),
                    Percent = r.Decimal(tax, "ram:RateApplicablePercent") ?? 0m
                });
            }

            // Each end of the period is read on its own, so a period with only a start or only an
            // end keeps the other null.
            invoice.BillingPeriodStart = r.Date(settlement, "ram:BillingSpecifiedPeriod/ram:StartDateTime/udt:DateTimeString");
            invoice.BillingPeriodEnd = r.Date(settlement, "ram:BillingSpecifiedPeriod/ram:EndDateTime/udt:DateTimeString");

            foreach (XmlNode node in r.All(settlement, "ram:SpecifiedTradePaymentTerms"))
            {
                var terms = new PaymentTerms
                {
                    DueDate = r.Date(node, "ram:DueDateDateTime/udt:DateTimeString"),
                    DirectDebitMandateID = r.Text(node, "ram:DirectDebitMandateID")
                };
                // The description is split on line feeds. Lines matching the discount pattern
                // become PaymentDiscount entries, and the rest are joined back with line feeds.
                // For "Pay in 8 days\n#SKONTO#TAGE=14#PROZENT=2.00#" the description becomes "Pay
                // in 8 days" with one 14-day, 2 % discount.
                var text = new List<string>();
                foreach (var textLine in (r.Text(node, "ram:Description") ?? "").Split('\n'))
                {
                    var skonto = _Skonto.Match(textLine);
                    if (!skonto.Success)
                    {
                        text.Add(textLine);
                        continue;
                    }
                    terms.Discounts.Add(new PaymentDiscount
                    {
                        Days = int.Parse(skonto.Groups["days"].Value, CultureInfo.InvariantCulture),
                        Percent = decimal.Parse(skonto.Groups["percent"].Value, CultureInfo.InvariantCulture),
                        BaseAmount = skonto.Groups["basis"].Success
                            ? decimal.Parse(skonto.Groups["basis"].Value, CultureInfo.InvariantCulture)
                            : (decimal?)null
                    });
                }
                var description = string.Join("\n", text);
                // An empty remainder, such as a description that held only discount lines, becomes
                // null, matching a terms object written without a description.
                terms.Description = description.Length == 0 ? null : description;
                invoice.PaymentTermsList.Add(terms);
            }

            var sum = settlement.SelectSingleNode("ram:SpecifiedTradeSettlementHeaderMonetarySummation", r.Ns);
            if (sum != null)
            {
                // Missing amounts read as zero, except RoundingAmount, which stays null so the
                // writer leaves it out again.
                invoice.LineTotalAmount = r.Decimal(sum, "ram:LineTotalAmount") ?? 0m;
                invoice.ChargeTotalAmount = r.Decimal(sum, "ram:ChargeTotalAmount") ?? 0m;
                invoice.AllowanceTotalAmount = r.Decimal(sum, "ram:AllowanceTotalAmount") ?? 0m;
                invoice.TaxBasisAmount = r.Decimal(sum, "ram:TaxBasisTotalAmount") ?? 0m;
                invoice.TaxTotalAmount = r.Decimal(sum, "ram:TaxTotalAmount") ?? 0m;
                invoice.RoundingAmount = r.Decimal(sum, "ram:RoundingAmount");
                invoice.GrandTotalAmount = r.Decimal(sum, "ram:GrandTotalAmount") ?? 0m;
                invoice.TotalPrepaidAmount = r.Decimal(sum, "ram:TotalPrepaidAmount") ?? 0m;
                invoice.DuePayableAmount = r.Decimal(sum, "ram:DuePayableAmount") ?? 0m;
            }

            // Referenced invoices keep document order. A missing ID becomes an empty string and a
            // missing date becomes null.
            foreach (XmlNode reference in r.All(settlement, "ram:InvoiceReferencedDocument"))
                invoice.InvoiceReferencedDocuments.Add(new ReferencedDocument
                {
                    ID = r.Text(reference, "ram:IssuerAssignedID") ?? "",
                    IssueDate = r.Date(reference, "ram:FormattedIssueDateTime/qdt:DateTimeString")
                });
        }

        /// <summary>XPath look-ups relative to a node, giving null where the element is absent.</summary>
        private sealed class Nodes
        {
            /// <summary>
            /// Exposed so callers can run their own SelectSingleNode calls with the same prefixes.
            /// </summary>
            internal readonly XmlNamespaceManager Ns;

            internal Nodes(XmlNamespaceManager ns) { Ns = ns; }

            internal IEnumerable<XmlNode> All(XmlNode node, string path) =>
                node.SelectNodes(path, Ns)?.Cast<XmlNode>() ?? Enumerable.Empty<XmlNode>();

            /// <summary>
            /// Text is trimmed, so whitespace from indented output never reaches parsing. An empty
            /// element gives an empty string, not null.
            /// </summary>
            internal string? Text(XmlNode node, string path) => node.SelectSingleNode(path, Ns)?.InnerText.Trim();

            internal string? Attribute(XmlNode node, string path, string name) =>
                node.SelectSingleNode(path, Ns) is XmlElement e && e.HasAttribute(name) ? e.GetAttribute(name) : null;

            internal decimal? Decimal(XmlNode node, string path)
            {
                var text = Text(node, path);
                // NumberStyles.Number plus AllowExponent accepts a sign, a decimal point,
                // thousands separators and an exponent in invariant culture. For example, "38.00"
                // gives 38.00 and "1.5E2" gives 150. Empty text gives null, and malformed text
                // throws FormatException.
                return string.IsNullOrEmpty(text)
                    ? (decimal?)null
                    : decimal.Parse(text, NumberStyles.Number | NumberStyles.AllowExponent, CultureInfo.InvariantCulture);
            }

            /// <summary>Dates in format 102 (yyyyMMdd), the only format the writer uses.</summary>
            internal DateTime? Date(XmlNode node, string path)
            {
                var text = Text(node, path);
                if (string.IsNullOrEmpty(text)) return null;
                // Text that is not a valid yyyyMMdd date throws FormatException. The format
                // attribute on the element is not read.
                return DateTime.ParseExact(text, "yyyyMMdd", CultureInfo.InvariantCulture);
            }
        }
    }
}
