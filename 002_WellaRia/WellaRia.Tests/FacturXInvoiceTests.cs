/*
 * Round-trips a two-rate invoice through the Basic CII writer and the loader, and checks parts of
 * the raw XML by XPath. Each test builds its invoice with _Invoice and serialises it with _Write
 * into a MemoryStream rewound to the start. It then either loads that stream with
 * FacturXInvoice.Load or reads it into an XmlDocument queried with the prefixes from _Namespaces.
 * The last test goes through Save instead and checks that Save refuses to write with no licence or
 * with one signed by a foreign key.
 */
using System;
using System.IO;
using System.Linq;
using System.Xml;
using WellaRia.FacturX;
using WellaRia.License;
using Xunit;

namespace WellaRia.Tests
{
    public class FacturXInvoiceTests
    {
        /// <summary>Two lines, 2 x 100.00 at 19 % and 3 x 10.00 at 7 %.</summary>
        private static FacturXInvoice _Invoice(string number)
        {
            var invoice = FacturXInvoice.CreateInvoice(number, new DateTime(2026, 11, 20), CurrencyCodes.EUR, "");
            invoice.SetSeller("Muster GmbH", "28195", "Bremen", "Musterstrasse 1", null, CountryCodes.DE, "S-1");
            invoice.SetBuyer("Kunde AG", "20457", "Hamburg", "Testweg 2", null, CountryCodes.DE, "K-1");
            invoice.AddSellerTaxRegistration("DE123456789", TaxRegistrationSchemeID.VA);
            invoice.SetSellerElectronicAddress("rechnung@example.com", ElectronicAddressSchemeIdentifiers.EmailAddress);
            invoice.ActualDeliveryDate = new DateTime(2026, 11, 15);
            invoice.AddTradeLineItem("Einrichtung", 100m, QuantityCodes.HUR, null, null, null, 2m, null, TaxTypes.VAT, TaxCategoryCodes.S, 19m);
            invoice.AddTradeLineItem("Buch", 10m, QuantityCodes.C62, null, null, null, 3m, null, TaxTypes.VAT, TaxCategoryCodes.S, 7m);
            // The tax rows match the lines by hand: 200 × 19 % = 38 and 30 × 7 % = 2.1. The writer
            // formats amounts with two decimals, so 2.1 is written as 2.10 and compares equal to
            // 2.1 after loading.
            invoice.AddApplicableTradeTax(200m, 19m, 38m, TaxTypes.VAT, TaxCategoryCodes.S);
            invoice.AddApplicableTradeTax(30m, 7m, 2.1m, TaxTypes.VAT, TaxCategoryCodes.S);
            invoice.SetPaymentMeans(PaymentMeansTypeCodes.Item58_SEPACreditTransfer, "Ueberweisung");
            invoice.AddCreditorFinancialAccount("DE89370400440532013000", "COBADEFFXXX", null, null, null, "Muster GmbH");
            invoice.AddTradePaymentTerms("Zahlbar in 8 Tagen", new DateTime(2026, 11, 28));
            // The totals agree with the tax rows: a basis of 200 + 30 = 230, tax of 38 + 2.1 =
            // 40.1 and a grand total of 230 + 40.1 = 270.1, which the first test reads back.
            invoice.SetTotals(230m, 0m, 0m, 230m, 40.1m, 270.1m, 0m, 270.1m);
            return invoice;
        }

        /// <summary>
        /// Writes the Basic profile as CII with null settings, so the writer falls back to indented
        /// UTF-8 without a byte order mark. The version defaults to Version25 unless a test asks
        /// for another.
        /// </summary>
        private static MemoryStream _Write(FacturXInvoice invoice, ZUGFeRDVersion version = ZUGFeRDVersion.Version25)
        {
            var stream = new MemoryStream();
            CiiWriter.Write(invoice, stream, version, Profile.Basic, ZUGFeRDFormats.CII, null);
            // The writer leaves the stream open and positioned at its end, so it is rewound here
            // before Load or XmlDocument.Load reads it.
            stream.Position = 0;
            return stream;
        }

        private static XmlNamespaceManager _Namespaces(XmlDocument doc)
        {
            // The URIs equal the writer's namespace constants. The prefixes only serve these XPath
            // queries and need not match the ones used in the document.
            var ns = new XmlNamespaceManager(doc.NameTable);
            ns.AddNamespace("rsm", "urn:un:unece:uncefact:data:standard:CrossIndustryInvoice:100");
            ns.AddNamespace("ram", "urn:un:unece:uncefact:data:standard:ReusableAggregateBusinessInformationEntity:100");
            ns.AddNamespace("udt", "urn:un:unece:uncefact:data:standard:UnqualifiedDataType:100");
            ns.AddNamespace("qdt", "urn:un:unece:uncefact:data:standard:QualifiedDataType:100");
            return ns;
        }

        [Fact]
        public void InvoiceWithTwoTaxRatesIsWrittenAndLoadedBack()
        {
            // Each assertion below checks a field that must survive writing and loading back.
            // Lines and tax rows are compared in the order they were added.
            var loaded = FacturXInvoice.Load(_Write(_Invoice("R26110001")));

            Assert.Equal("R26110001", loaded.InvoiceNo);
            Assert.Equal(2, loaded.TradeLineItems.Count);
            Assert.Equal(270.1m, loaded.GrandTotalAmount);
            Assert.Equal(40.1m, loaded.TaxTotalAmount);
            Assert.Equal(230m, loaded.TaxBasisAmount);
            Assert.Equal(new[] { 19m, 7m }, loaded.TradeLineItems.Select(l => l.TaxPercent));
            Assert.Equal(new[] { 200m, 30m }, loaded.TradeLineItems.Select(l => l.LineTotalAmount));
            Assert.Equal(new[] { QuantityCodes.HUR, QuantityCodes.C62 }, loaded.TradeLineItems.Select(l => l.UnitCode).ToArray());
            Assert.Equal(new[] { 38m, 2.1m }, loaded.Taxes.Select(t => t.TaxAmount));
            Assert.Equal("Kunde AG", loaded.Buyer!.Name);
            Assert.Equal(CountryCodes.DE, loaded.Seller!.Country);
            // Single() also proves that exactly one tax registration and one bank account come
            // back.
            Assert.Equal("DE123456789", loaded.Seller.TaxRegistrations.Single().ID);
            Assert.Equal("DE89370400440532013000", loaded.CreditorBankAccounts.Single().IBAN);
            Assert.Equal(PaymentMeansTypeCodes.SEPACreditTransfer, loaded.PaymentMeansTypeCode);
            Assert.Equal(new DateTime(2026, 11, 28), loaded.PaymentTermsList.Single().DueDate);
        }

        [Fact]
        public void CorrectionReferencesItsInvoice()
        {
            var correction = _Invoice("K26110002");
            // Only the type and one invoice reference are changed; the rest of the two-line
            // invoice is written as before.
            correction.Type = InvoiceType.CreditNote;
            correction.AddInvoiceReferencedDocument("R26110001", new DateTime(2026, 11, 20));

            var stream = _Write(correction);
            var doc = new XmlDocument();
            doc.Load(stream);
            var ns = _Namespaces(doc);
            // CreditNote is expected to be written as type code 381 in the document header, while
            // the reference sits under the header settlement.
            Assert.Equal("381", doc.SelectSingleNode("//rsm:ExchangedDocument/ram:TypeCode", ns)!.InnerText);
            var reference = doc.SelectSingleNode("//ram:ApplicableHeaderTradeSettlement/ram:InvoiceReferencedDocument", ns)!;
            Assert.Equal("R26110001", reference.SelectSingleNode("ram:IssuerAssignedID", ns)!.InnerText);
            // The reference date is written in format 102, as year, month and day with no
            // separators.
            Assert.Equal("20261120", reference.SelectSingleNode("ram:FormattedIssueDateTime/qdt:DateTimeString", ns)!.InnerText);

            // XmlDocument.Load has consumed the stream, so it is rewound before the same bytes are
            // loaded as an invoice.
            stream.Position = 0;
            var loaded = FacturXInvoice.Load(stream);
            Assert.Equal(InvoiceType.CreditNote, loaded.Type);
            Assert.Equal("R26110001", loaded.InvoiceReferencedDocuments.Single().ID);
        }

        [Theory]
        [InlineData(ZUGFeRDVersion.Version2, "urn:cen.eu:en16931:2017#compliant#urn:zugferd.de:2p0:basic")]
        [InlineData(ZUGFeRDVersion.Version25, "urn:cen.eu:en16931:2017#compliant#urn:factur-x.eu:1p0:basic")]
        public void ProfileIdMatchesTheProfileAskedFor(ZUGFeRDVersion version, string guidelineId)
        {
            var doc = new XmlDocument();
            doc.Load(_Write(_Invoice("R26110003"), version));

            // Version2 is expected to get the zugferd.de id and Version25 the factur-x.eu one,
            // both for the Basic profile.
            var id = doc.SelectSingleNode("/rsm:CrossIndustryInvoice/rsm:ExchangedDocumentContext/ram:GuidelineSpecifiedDocumentContextParameter/ram:ID", _Namespaces(doc));
            Assert.Equal(guidelineId, id!.InnerText);
        }

        [Fact]
        public void SaveWithoutValidLicenseIsRefused()
        {
            var invoice = _Invoice("R26110004");
            using (var stream = new MemoryStream())
            {
                // No licence has been set in this test when Save is first called, so the refusal
                // carries the missing-licence message.
                var missing = Assert.Throws<InvalidOperationException>(() => invoice.Save(stream, ZUGFeRDVersion.Version25, Profile.Basic));
                Assert.Equal("No license set.", missing.Message);

                // A licence not signed with the library's own key is refused as well.
                FacturXInvoice.SetLicense(LicenseValidatorTests.MakeLicense(LicenseValidatorTests._NewKey(), LicenseType.Developer, DateTime.Today.AddYears(1)));
                // The signing key comes from _NewKey, a fresh random pair, so the signature is
                // expected to fail against the library's own key.
                var foreign = Assert.Throws<InvalidOperationException>(() => invoice.Save(stream));
                Assert.Equal("Invalid signature.", foreign.Message);
                // Both refusals happen before anything reaches the stream, so its length stays
                // zero.
                Assert.Equal(0, stream.Length);
            }
        }
    }
}
