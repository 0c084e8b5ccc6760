/*
 * Serialises a FacturXInvoice into CII XML for the Basic profile through one forward-only
 * XmlWriter. Write checks the format and resolves the guideline id before opening the writer, so
 * an unsupported format or profile throws before anything reaches the stream. It then emits
 * document context, header, line items, agreement, delivery and settlement, each block written by
 * a helper that opens and closes its own element. Small helpers share the formatting rules: _Text
 * skips null, dates use format 102, amounts round to two places and other numbers keep two to four
 * decimals. CiiReader reads the same paths back.
 */
using System;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Xml;

namespace WellaRia.FacturX
{
    /// <summary>
    /// Writes an invoice as UN/CEFACT Cross Industry Invoice (D16B) XML. The Basic profile carries
    /// no contact persons, item descriptions or item identifiers, no payment means text, account
    /// name or BIC, no line references to orders or delivery notes and no note content codes;
    /// those stay in the invoice but are not written.
    /// </summary>
    internal static class CiiWriter
    {
        /// <summary>
        /// CiiReader binds its XPath prefixes to these same URIs, so changing one affects both
        /// writing and reading.
        /// </summary>
        internal const string Rsm = "urn:un:unece:uncefact:data:standard:CrossIndustryInvoice:100";
        internal const string Ram = "urn:un:unece:uncefact:data:standard:ReusableAggregateBusinessInformationEntity:100";
        internal const string Udt = "urn:un:unece:uncefact:data:standard:UnqualifiedDataType:100";
        internal const string Qdt = "urn:un:unece:uncefact:data:standard:QualifiedDataType:100";

        /// <summary>The guideline id written into the document context.</summary>
        internal static string GuidelineId(ZUGFeRDVersion version, Profile profile)
        {
            // Only Basic is supported. Version2 maps to the zugferd.de id and any other version to
            // the factur-x.eu id, and CiiReader compares against these to recover version and
            // profile.
            switch (profile)
            {
                case Profile.Basic:
                    return version == ZUGFeRDVersion.Version2
                        ? "urn:cen.eu:en16931:2017#compliant#urn:zugferd.de:2p0:basic"
                        : "urn:cen.eu:en16931:2017#compliant#urn:factur-x.eu:1p0:basic";
                default:
                    throw new ArgumentOutOfRangeException(nameof(profile), profile, "Unsupported profile.");
            }
        }

        internal static void Write(FacturXInvoice invoice, Stream stream, ZUGFeRDVersion version, Profile profile,
            ZUGFeRDFormats format, XmlWriterSettings? settings)
        {
            // Both checks run before the writer is created, so a rejected call leaves the stream
            // untouched.
            if (format != ZUGFeRDFormats.CII)
                throw new ArgumentOutOfRangeException(nameof(format), format, "Unsupported format.");
            string guideline = GuidelineId(version, profile);

            // The caller's settings are cloned, so forcing encoding and CloseOutput does not alter
            // their object. Without settings, the output is indented.
            settings = settings?.Clone() ?? new XmlWriterSettings { Indent = true };
            // UTF8Encoding(false) writes no byte order mark. CloseOutput false leaves the stream
            // open after the using block, so the caller can rewind and read it.
            settings.Encoding = new UTF8Encoding(false);
            settings.CloseOutput = false;

            using (var w = XmlWriter.Create(stream, settings))
            {
                w.WriteStartDocument();
                w.WriteStartElement("rsm", "CrossIndustryInvoice", Rsm);
                // Declaring qdt, ram and udt on the root lets nested elements reuse these prefixes
                // instead of redeclaring them. qdt is needed only for referenced invoice dates.
                w.WriteAttributeString("xmlns", "qdt", null, Qdt);
                w.WriteAttributeString("xmlns", "ram", null, Ram);
                w.WriteAttributeString("xmlns", "udt", null, Udt);

                w.WriteStartElement("rsm", "ExchangedDocumentContext", Rsm);
                // The business process element is left out when none is set, while the guideline
                // parameter is written unconditionally.
                if (!string.IsNullOrEmpty(invoice.BusinessProcess))
                {
                    w.WriteStartElement("ram", "BusinessProcessSpecifiedDocumentContextParameter", Ram);
                    _Text(w, "ID", invoice.BusinessProcess);
                    w.WriteEndElement();
                }
                w.WriteStartElement("ram", "GuidelineSpecifiedDocumentContextParameter", Ram);
                _Text(w, "ID", guideline);
                w.WriteEndElement();
                w.WriteEndElement();

                w.WriteStartElement("rsm", "ExchangedDocument", Rsm);
                _Text(w, "ID", invoice.InvoiceNo);
                // EnumCodes maps the enum to its code string, and CiiReader maps it back with
                // EnumCodes.Parse.
                _Text(w, "TypeCode", EnumCodes.ToCode(invoice.Type));
                _DateTime(w, "IssueDateTime", invoice.InvoiceDate);
                foreach (var note in invoice.Notes)
                {
                    w.WriteStartElement("ram", "IncludedNote", Ram);
                    _Text(w, "Content", note.Content);
                    _Text(w, "SubjectCode", note.SubjectCode);
                    w.WriteEndElement();
                }
                w.WriteEndElement();

                w.WriteStartElement("rsm", "SupplyChainTradeTransaction", Rsm);
                // Lines are written in list order, and the reader appends them in the same order.
                foreach (var line in invoice.TradeLineItems)
                    _WriteLine(w, line);
                _WriteAgreement(w, invoice);
                _WriteDelivery(w, invoice);
                _WriteSettlement(w, invoice);
                w.WriteEndElement();

                w.WriteEndElement();
                w.WriteEndDocument();
            }
        }

        private static void _WriteLine(XmlWriter w, TradeLineItem line)
        {
            // The unit code is computed once and used for both the BasisQuantity and the
            // BilledQuantity of the line.
            string unit = EnumCodes.ToCode(line.UnitCode);
            w.WriteStartElement("ram", "IncludedSupplyChainTradeLineItem", Ram);

            w.WriteStartElement("ram", "AssociatedDocumentLineDocument", Ram);
            _Text(w, "LineID", line.LineID);
            if (line.Comment != null)
            {
                w.WriteStartElement("ram", "IncludedNote", Ram);
                _Text(w, "Content", line.Comment);
                w.WriteEndElement();
            }
            w.WriteEndElement();

            w.WriteStartElement("ram", "SpecifiedTradeProduct", Ram);
            // A null name is written as an empty Name element, so it reads back as an empty string
            // rather than null.
            _Text(w, "Name", line.Name ?? "");
            w.WriteEndElement();

            w.WriteStartElement("ram", "SpecifiedLineTradeAgreement", Ram);
            // The gross price appears only when set. The net price is always written, as 0.00 when
            // NetUnitPrice is null. A set UnitQuantity becomes the BasisQuantity of each written
            // price.
            if (line.GrossUnitPrice.HasValue)
                _Price(w, "GrossPriceProductTradePrice", line.GrossUnitPrice.Value, line.UnitQuantity, unit);
            _Price(w, "NetPriceProductTradePrice", line.NetUnitPrice ?? 0m, line.UnitQuantity, unit);
            w.WriteEndElement();

            w.WriteStartElement("ram", "SpecifiedLineTradeDelivery", Ram);
            _Quantity(w, "BilledQuantity", line.BilledQuantity, unit);
            w.WriteEndElement();

            w.WriteStartElement("ram", "SpecifiedLineTradeSettlement", Ram);
            w.WriteStartElement("ram", "ApplicableTradeTax", Ram);
            _Text(w, "TypeCode", EnumCodes.ToCode(line.TaxType));
            _Text(w, "CategoryCode", EnumCodes.ToCode(line.TaxCategoryCode));
            // The percent goes through _Decimal, not _Amount: 19 becomes "19.00" and 7.125 stays
            // "7.125".
            _Text(w, "RateApplicablePercent", _Decimal(line.TaxPercent));
            w.WriteEndElement();
            _Period(w, line.BillingPeriodStart, line.BillingPeriodEnd);
            w.WriteStartElement("ram", "SpecifiedTradeSettlementLineMonetarySummation", Ram);
            // The line total is rounded to cents, so 200 becomes "200.00".
            _Text(w, "LineTotalAmount", _Amount(line.LineTotalAmount));
            w.WriteEndElement();
            w.WriteEndElement();

            w.WriteEndElement();
        }

        private static void _WriteAgreement(XmlWriter w, FacturXInvoice invoice)
        {
            w.WriteStartElement("ram", "ApplicableHeaderTradeAgreement", Ram);
            _Text(w, "BuyerReference", invoice.ReferenceOrderNo);
            // A missing seller or buyer is written as an empty Party, so both party elements are
            // always emitted and load back as non-null parties.
            _WriteParty(w, "SellerTradeParty", invoice.Seller ?? new Party());
            _WriteParty(w, "BuyerTradeParty", invoice.Buyer ?? new Party());
            // The order reference element is omitted when OrderNo is null or empty.
            if (!string.IsNullOrEmpty(invoice.OrderNo))
            {
                w.WriteStartElement("ram", "BuyerOrderReferencedDocument", Ram);
                _Text(w, "IssuerAssignedID", invoice.OrderNo);
                w.WriteEndElement();
            }
            w.WriteEndElement();
        }

        private static void _WriteDelivery(XmlWriter w, FacturXInvoice invoice)
        {
            w.WriteStartElement("ram", "ApplicableHeaderTradeDelivery", Ram);
            // The delivery element is written even when it stays empty; the ship-to party and
            // delivery date are added only when set.
            if (invoice.ShipTo != null)
                _WriteParty(w, "ShipToTradeParty", invoice.ShipTo);
            if (invoice.ActualDeliveryDate.HasValue)
            {
                w.WriteStartElement("ram", "ActualDeliverySupplyChainEvent", Ram);
                _DateTime(w, "OccurrenceDateTime", invoice.ActualDeliveryDate.Value);
                w.WriteEndElement();
            }
            w.WriteEndElement();
        }

        private static void _WriteSettlement(XmlWriter w, FacturXInvoice invoice)
        {
            // The currency code string is reused for the currencyID attribute on TaxTotalAmount.
            string currency = EnumCodes.ToCode(invoice.Currency);
            w.WriteStartElement("ram", "ApplicableHeaderTradeSettlement", Ram);
            _Text(w, "CreditorReferenceID", invoice.SepaCreditorIdentifier);
            _Text(w, "PaymentReference", invoice.PaymentReference);
            _Text(w, "InvoiceCurrencyCode", currency);

            // Without a payment means type code, no means element is written, and the creditor
            // accounts are left out with it.
            if (invoice.PaymentMeansTypeCode.HasValue)
            {
                string code = EnumCodes.ToCode(invoice.PaymentMeansTypeCode.Value);
                // One payment means per creditor account, each naming the same type code.
                var accounts = invoice.CreditorBankAccounts.Where(a => a.IBAN != null || a.ID != null)
                    .Select(a => (BankAccount?)a).DefaultIfEmpty(null).ToList();
                // Accounts with neither IBAN nor ID are dropped. DefaultIfEmpty(null) leaves one
                // null entry when none remain, so exactly one means without an account is then
                // written. Three accounts of which one is empty give two means elements.
                foreach (var account in accounts)
                {
                    w.WriteStartElement("ram", "SpecifiedTradeSettlementPaymentMeans", Ram);
                    _Text(w, "TypeCode", code);
                    if (account != null)
                    {
                        w.WriteStartElement("ram", "PayeePartyCreditorFinancialAccount", Ram);
                        _Text(w, "IBANID", account.IBAN);
                        _Text(w, "ProprietaryID", account.ID);
                        w.WriteEndElement();
                    }
                    w.WriteEndElement();
                }
            }

            // Tax rows are written in list order, with amounts rounded to cents and the rate kept
            // to two to four decimals; a tax amount of 2.1 becomes "2.10".
            foreach (var tax in invoice.Taxes)
            {
                w.WriteStartElement("ram", "ApplicableTradeTax", Ram);
                _Text(w, "CalculatedAmount", _Amount(tax.TaxAmount));
                _Text(w, "TypeCode", EnumCodes.ToCode(tax.TypeCode));
                _Text(w, "ExemptionReason", tax.ExemptionReason);
                _Text(w, "BasisAmount", _Amount(tax.BasisAmount));
                _Text(w, "CategoryCode", EnumCodes.ToCode(tax.CategoryCode));
                _Text(w, "ExemptionReasonCode", tax.ExemptionReasonCode);
                // The tax point date uses udt:DateString, unlike the other dates, and CiiReader
                // reads it from that same path.
                if (tax.TaxPointDate.HasValue)
                {
                    w.WriteStartElement("ram", "TaxPointDate", Ram);
                    w.WriteStartElement("udt", "DateString", Udt);
                    w.WriteAttributeString("format", "102");
                    w.WriteString(_Date(tax.TaxPointDate.Value));
                    w.WriteEndElement();
                    w.WriteEndElement();
                }
                if (tax.DueDateTypeCode.HasValue)
                    _Text(w, "DueDateTypeCode", EnumCodes.ToCode(tax.DueDateTypeCode.Value));
                _Text(w, "RateApplicablePercent", _Decimal(tax.Percent));
                w.WriteEndElement();
            }

            // The header billing period follows the tax rows and is skipped when neither end is
            // set.
            _Period(w, invoice.BillingPeriodStart, invoice.BillingPeriodEnd);

            foreach (var terms in invoice.PaymentTermsList)
            {
                w.WriteStartElement("ram", "SpecifiedTradePaymentTerms", Ram);
                // Discounts are folded into the Description text by _TermsText, and CiiReader
                // splits them out again.
                _Text(w, "Description", _TermsText(terms));
                if (terms.DueDate.HasValue)
                    _DateTime(w, "DueDateDateTime", terms.DueDate.Value);
                // A terms object without its own mandate id falls back to the invoice-level
                // SepaMandateReference. When both are null, the element is left out.
                _Text(w, "DirectDebitMandateID", terms.DirectDebitMandateID ?? invoice.SepaMandateReference);
                w.WriteEndElement();
            }

            w.WriteStartElement("ram", "SpecifiedTradeSettlementHeaderMonetarySummation", Ram);
            _Text(w, "LineTotalAmount", _Amount(invoice.LineTotalAmount));
            _Text(w, "ChargeTotalAmount", _Amount(invoice.ChargeTotalAmount));
            _Text(w, "AllowanceTotalAmount", _Amount(invoice.AllowanceTotalAmount));
            _Text(w, "TaxBasisTotalAmount", _Amount(invoice.TaxBasisAmount));
            // TaxTotalAmount is the only amount written with a currencyID attribute.
            w.WriteStartElement("ram", "TaxTotalAmount", Ram);
            w.WriteAttributeString("currencyID", currency);
            w.WriteString(_Amount(invoice.TaxTotalAmount));
            w.WriteEndElement();
            // RoundingAmount is omitted when null, while the other summation amounts are written
            // even at zero.
            if (invoice.RoundingAmount.HasValue)
                _Text(w, "RoundingAmount", _Amount(invoice.RoundingAmount.Value));
            _Text(w, "GrandTotalAmount", _Amount(invoice.GrandTotalAmount));
            _Text(w, "TotalPrepaidAmount", _Amount(invoice.TotalPrepaidAmount));
            _Text(w, "DuePayableAmount", _Amount(invoice.DuePayableAmount));
            w.WriteEndElement();

            foreach (var reference in invoice.InvoiceReferencedDocuments)
            {
                w.WriteStartElement("ram", "InvoiceReferencedDocument", Ram);
                _Text(w, "IssuerAssignedID", reference.ID);
                // A reference without an issue date keeps only its IssuerAssignedID. When set, the
                // date goes in the qdt namespace.
                if (reference.IssueDate.HasValue)
                {
                    w.WriteStartElement("ram", "FormattedIssueDateTime", Ram);
                    w.WriteStartElement("qdt", "DateTimeString", Qdt);
                    w.WriteAttributeString("format", "102");
                    w.WriteString(_Date(reference.IssueDate.Value));
                    w.WriteEndElement();
                    w.WriteEndElement();
                }
                w.WriteEndElement();
            }

            w.WriteEndElement();
        }

        private static void _WriteParty(XmlWriter w, string element, Party party)
        {
            w.WriteStartElement("ram", element, Ram);
            // ID and Name are skipped when null. GlobalID is written only when set, and it carries
            // schemeID only when that is set too.
            _Text(w, "ID", party.ID);
            if (party.GlobalID != null)
            {
                w.WriteStartElement("ram", "GlobalID", Ram);
                if (party.GlobalIDSchemeID != null)
                    w.WriteAttributeString("schemeID", party.GlobalIDSchemeID);
                w.WriteString(party.GlobalID);
                w.WriteEndElement();
            }
            _Text(w, "Name", party.Name);
            if (party.LegalOrganizationID != null)
            {
                w.WriteStartElement("ram", "SpecifiedLegalOrganization", Ram);
                _Text(w, "ID", party.LegalOrganizationID);
                w.WriteEndElement();
            }
            // Whether the address block appears depends on HasAddress. Inside it, each line and
            // the CountryID are written only when they have a value.
            if (party.HasAddress)
            {
                w.WriteStartElement("ram", "PostalTradeAddress", Ram);
                _Text(w, "PostcodeCode", party.Postcode);
                _Text(w, "LineOne", party.Street);
                _Text(w, "LineTwo", party.AddressLineTwo);
                _Text(w, "LineThree", party.AddressLineThree);
                _Text(w, "CityName", party.City);
                if (party.Country.HasValue)
                    _Text(w, "CountryID", EnumCodes.ToCode(party.Country.Value));
                _Text(w, "CountrySubDivisionName", party.CountrySubdivision);
                w.WriteEndElement();
            }
            // The electronic address is written only when non-empty, and then it always carries a
            // schemeID taken from ElectronicAddressScheme.
            if (!string.IsNullOrEmpty(party.ElectronicAddress))
            {
                w.WriteStartElement("ram", "URIUniversalCommunication", Ram);
                w.WriteStartElement("ram", "URIID", Ram);
                w.WriteAttributeString("schemeID", EnumCodes.ToCode(party.ElectronicAddressScheme));
                w.WriteString(party.ElectronicAddress);
                w.WriteEndElement();
                w.WriteEndElement();
            }
            // Each tax registration becomes its own SpecifiedTaxRegistration element with a
            // schemeID attribute.
            foreach (var registration in party.TaxRegistrations)
            {
                w.WriteStartElement("ram", "SpecifiedTaxRegistration", Ram);
                w.WriteStartElement("ram", "ID", Ram);
                w.WriteAttributeString("schemeID", EnumCodes.ToCode(registration.SchemeID));
                w.WriteString(registration.ID);
                w.WriteEndElement();
                w.WriteEndElement();
            }
            w.WriteEndElement();
        }

        /// <summary>
        /// The terms text followed by one line per cash discount in the German convention
        /// "#SKONTO#TAGE=14#PROZENT=2.00#BASISBETRAG=100.00#".
        /// </summary>
        private static string? _TermsText(PaymentTerms terms)
        {
            // Without discounts the description passes through unchanged. If it is null, _Text
            // then writes no Description element.
            if (terms.Discounts.Count == 0) return terms.Description;
            var text = new StringBuilder(terms.Description ?? "");
            foreach (var discount in terms.Discounts)
            {
                // A line feed is added only after existing text, so an empty or null description
                // does not produce a leading line feed.
                if (text.Length > 0) text.Append('\n');
                // With Days 14, Percent 3 and BaseAmount 100 the line is
                // "#SKONTO#TAGE=14#PROZENT=3.00#BASISBETRAG=100.00#". Without a base amount, the
                // line ends after the '#' that closes the percent.
                text.Append("#SKONTO#TAGE=").Append(discount.Days.ToString(CultureInfo.InvariantCulture))
                    .Append("#PROZENT=").Append(discount.Percent.ToString("0.00", CultureInfo.InvariantCulture)).Append('#');
                if (discount.BaseAmount.HasValue)
                    text.Append("BASISBETRAG=").Append(_Amount(discount.BaseAmount.Value)).Append('#');
            }
            return text.ToString();
        }

        private static void _Price(XmlWriter w, string element, decimal amount, decimal? basisQuantity, string unit)
        {
            w.WriteStartElement("ram", element, Ram);
            _Text(w, "ChargeAmount", _Decimal(amount));
            // BasisQuantity is written only when the line sets UnitQuantity, in the same unit as
            // the billed quantity.
            if (basisQuantity.HasValue)
                _Quantity(w, "BasisQuantity", basisQuantity.Value, unit);
            w.WriteEndElement();
        }

        private static void _Quantity(XmlWriter w, string element, decimal quantity, string unit)
        {
            w.WriteStartElement("ram", element, Ram);
            w.WriteAttributeString("unitCode", unit);
            w.WriteString(_Decimal(quantity));
            w.WriteEndElement();
        }

        private static void _Period(XmlWriter w, DateTime? start, DateTime? end)
        {
            // An empty period writes nothing, and a half-open one writes only the end that is set.
            if (!start.HasValue && !end.HasValue) return;
            w.WriteStartElement("ram", "BillingSpecifiedPeriod", Ram);
            if (start.HasValue) _DateTime(w, "StartDateTime", start.Value);
            if (end.HasValue) _DateTime(w, "EndDateTime", end.Value);
            w.WriteEndElement();
        }

        /// <summary>
        /// Each date is wrapped in udt:DateTimeString with format attribute 102, the form
        /// Nodes.Date in CiiReader parses.
        /// </summary>
        private static void _DateTime(XmlWriter w, string element, DateTime date)
        {
            w.WriteStartElement("ram", element, Ram);
            w.WriteStartElement("udt", "DateTimeString", Udt);
            w.WriteAttributeString("format", "102");
            w.WriteString(_Date(date));
            w.WriteEndElement();
            w.WriteEndElement();
        }

        private static void _Text(XmlWriter w, string element, string? value)
        {
            // Null skips the element, but an empty string still writes an empty element.
            if (value == null) return;
            w.WriteElementString("ram", element, Ram, value);
        }

        /// <summary>
        /// Only the date part is written; any time of day is dropped.
        /// </summary>
        private static string _Date(DateTime date) => date.ToString("yyyyMMdd", CultureInfo.InvariantCulture);

        /// <summary>
        /// Rounds half away from zero to cents before formatting: 2.125 becomes "2.13", -2.125
        /// becomes "-2.13" and 38 becomes "38.00".
        /// </summary>
        private static string _Amount(decimal value) =>
            Math.Round(value, 2, MidpointRounding.AwayFromZero).ToString("0.00", CultureInfo.InvariantCulture);

        /// <summary>
        /// Keeps at least two and at most four decimals: 19 gives "19.00", 2.125 gives "2.125" and
        /// 0.123456 gives "0.1235".
        /// </summary>
        private static string _Decimal(decimal value) => value.ToString("0.00##", CultureInfo.InvariantCulture);
    }
}
