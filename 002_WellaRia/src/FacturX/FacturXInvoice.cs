/*
 * Models an invoice that callers fill through CreateInvoice and the Set/Add methods, that
 * CiiWriter turns into XML and that CiiReader builds from XML. The Set methods for seller and
 * buyer create the party on first use, so they can be called in any order without losing earlier
 * data. The Add methods append to lists that keep call order. Optional strings pass through
 * _Blank, so whitespace-only input is stored as null. Totals are never derived from lines or
 * taxes: SetTotals stores whatever the caller supplies, and Save checks the licence before
 * anything is opened or written.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Xml;
using WellaRia.License;

namespace WellaRia.FacturX
{
    /// <summary>
    /// A Factur-X/ZUGFeRD invoice: built with CreateInvoice and the Set/Add methods, written as
    /// Cross Industry Invoice XML with Save (which needs a valid licence) and read back with Load.
    /// </summary>
    public class FacturXInvoice
    {
        /// <summary>
        /// Starts empty rather than null, so an invoice built without CreateInvoice still has a
        /// non-null number.
        /// </summary>
        public string InvoiceNo { get; internal set; } = "";
        internal DateTime InvoiceDate { get; set; }
        internal CurrencyCodes Currency { get; set; }
        internal string? PaymentReference { get; set; }

        /// <summary>
        /// Defaults to code 380, the commercial invoice. Set it to CreditNote or PrepaymentInvoice
        /// for those documents.
        /// </summary>
        public InvoiceType Type { get; set; } = InvoiceType.Invoice;
        public string? BusinessProcess { get; set; }
        /// <summary>The buyer's purchase order number.</summary>
        public string? OrderNo { get; set; }
        /// <summary>The buyer's own reference for routing the invoice (buyer reference).</summary>
        public string? ReferenceOrderNo { get; set; }
        public Party? ShipTo { get; set; }
        public DateTime? ActualDeliveryDate { get; set; }

        internal Party? Seller { get; set; }
        internal Party? Buyer { get; set; }
        internal List<Note> Notes { get; } = new List<Note>();
        /// <summary>
        /// The list is public and can be edited directly. Lines added that way skip the automatic
        /// numbering and line-total calculation in AddTradeLineItem.
        /// </summary>
        public List<TradeLineItem> TradeLineItems { get; } = new List<TradeLineItem>();
        internal List<TradeTax> Taxes { get; } = new List<TradeTax>();

        internal PaymentMeansTypeCodes? PaymentMeansTypeCode { get; set; }
        internal string? PaymentMeansInformation { get; set; }
        internal string? SepaCreditorIdentifier { get; set; }
        internal string? SepaMandateReference { get; set; }
        internal List<BankAccount> CreditorBankAccounts { get; } = new List<BankAccount>();
        internal List<PaymentTerms> PaymentTermsList { get; } = new List<PaymentTerms>();
        internal DateTime? BillingPeriodStart { get; set; }
        internal DateTime? BillingPeriodEnd { get; set; }
        internal List<ReferencedDocument> InvoiceReferencedDocuments { get; } = new List<ReferencedDocument>();

        /// <summary>
        /// These amounts stay zero until SetTotals is called. No method here sums them from the
        /// lines.
        /// </summary>
        internal decimal LineTotalAmount { get; set; }
        internal decimal ChargeTotalAmount { get; set; }
        internal decimal AllowanceTotalAmount { get; set; }
        internal decimal TaxBasisAmount { get; set; }
        public decimal TaxTotalAmount { get; internal set; }
        internal decimal? RoundingAmount { get; set; }
        public decimal GrandTotalAmount { get; internal set; }
        internal decimal TotalPrepaidAmount { get; set; }
        internal decimal DuePayableAmount { get; set; }

        /// <summary>Version and profile named by the guideline id of a loaded document.</summary>
        internal ZUGFeRDVersion? LoadedVersion { get; set; }
        internal Profile? LoadedProfile { get; set; }

        /// <summary>Hands the licence token on to the library's licence store.</summary>
        public static void SetLicense(string token)
        {
            WellaRiaLicense.SetLicense(token);
        }

        /// <summary>
        /// A new invoice; a non-blank paymentReference is written as the remittance information
        /// the payer quotes with the payment.
        /// </summary>
        public static FacturXInvoice CreateInvoice(string invoiceNo, DateTime invoiceDate, CurrencyCodes currency,
            string? paymentReference = "")
        {
            // The default "" for paymentReference is blank, so it is stored as null and no payment
            // reference is kept.
            return new FacturXInvoice
            {
                InvoiceNo = invoiceNo,
                InvoiceDate = invoiceDate,
                Currency = currency,
                PaymentReference = string.IsNullOrWhiteSpace(paymentReference) ? null : paymentReference
            };
        }

        public static FacturXInvoice Load(string path)
        {
            // The file stream is disposed once CiiReader.Read returns or throws.
            using (var stream = File.OpenRead(path))
                return Load(stream);
        }

        public static FacturXInvoice Load(Stream stream)
        {
            return CiiReader.Read(stream);
        }

        public void SetSeller(string? name, string? postcode, string? city, string? street, string? additionalAddress,
            CountryCodes country, string? id, string? globalId = null, string? globalIdSchemeId = null,
            string? legalOrganizationId = null, string? addressLineThree = null, string? countrySubdivision = null)
        {
            // Passes the existing Seller in so that a contact, electronic address or tax
            // registrations set earlier are kept. Every address field is still overwritten, and
            // blank ones become null.
            Seller = _FillParty(Seller, name, postcode, city, street, additionalAddress, country, id, globalId,
                globalIdSchemeId, legalOrganizationId, addressLineThree, countrySubdivision);
        }

        public void SetBuyer(string? name, string? postcode, string? city, string? street, string? additionalAddress,
            CountryCodes country, string? id, string? globalId = null, string? globalIdSchemeId = null,
            string? legalOrganizationId = null, string? addressLineThree = null, string? countrySubdivision = null)
        {
            Buyer = _FillParty(Buyer, name, postcode, city, street, additionalAddress, country, id, globalId,
                globalIdSchemeId, legalOrganizationId, addressLineThree, countrySubdivision);
        }

        public void SetSellerContact(string? name = null, string? orgunit = null, string? emailAddress = null,
            string? phoneno = null, string? faxno = null)
        {
            // Creates the party if SetSeller has not run yet. A later SetSeller keeps this
            // contact, but each call here replaces the whole contact.
            Seller ??= new Party();
            Seller.Contact = new Contact
            {
                Name = _Blank(name), OrgUnit = _Blank(orgunit), EmailAddress = _Blank(emailAddress),
                PhoneNo = _Blank(phoneno), FaxNo = _Blank(faxno)
            };
        }

        public void SetSellerElectronicAddress(string address, ElectronicAddressSchemeIdentifiers scheme)
        {
            Seller ??= new Party();
            // The address is stored as given, without blank-to-null normalisation.
            Seller.ElectronicAddress = address;
            Seller.ElectronicAddressScheme = scheme;
        }

        public void SetBuyerElectronicAddress(string address, ElectronicAddressSchemeIdentifiers scheme)
        {
            Buyer ??= new Party();
            Buyer.ElectronicAddress = address;
            Buyer.ElectronicAddressScheme = scheme;
        }

        public void AddSellerTaxRegistration(string id, TaxRegistrationSchemeID scheme)
        {
            Seller ??= new Party();
            // Registrations accumulate, and duplicates are not filtered. Calling this twice with
            // the same ID and scheme stores both.
            Seller.TaxRegistrations.Add(new TaxRegistration { ID = id, SchemeID = scheme });
        }

        public void AddNote(string note, string? subjectCode = null, string? contentCode = null)
        {
            // The note text itself is kept even when blank; only the two codes are normalised.
            Notes.Add(new Note { Content = note, SubjectCode = _Blank(subjectCode), ContentCode = _Blank(contentCode) });
        }

        /// <summary>
        /// Adds a line. Without lineTotalAmount the line total is net price times billed quantity,
        /// divided by the price's base quantity, rounded to cents; without lineId the lines are
        /// numbered from 1.
        /// </summary>
        public TradeLineItem AddTradeLineItem(string name, decimal? netUnitPrice, QuantityCodes unitCode,
            string? description = null, decimal? unitQuantity = null, decimal? grossUnitPrice = null,
            decimal billedQuantity = 0m, decimal? lineTotalAmount = null, TaxTypes taxType = TaxTypes.VAT,
            TaxCategoryCodes categoryCode = TaxCategoryCodes.S, decimal taxPercent = 0m, string? comment = null,
            string? lineId = null, string? sellerAssignedId = "", string? buyerAssignedId = "",
            string? deliveryNoteId = "", DateTime? deliveryNoteDate = null, string? buyerOrderLineId = "",
            string? buyerOrderId = "", DateTime? buyerOrderDate = null, DateTime? billingPeriodStart = null,
            DateTime? billingPeriodEnd = null)
        {
            // A unit quantity of null or zero falls back to 1, which avoids division by zero. For
            // example, a price of 12.50 per 2 units means a basis of 2.
            decimal basis = unitQuantity.HasValue && unitQuantity.Value != 0m ? unitQuantity.Value : 1m;
            var item = new TradeLineItem
            {
                LineID = string.IsNullOrWhiteSpace(lineId) ? (TradeLineItems.Count + 1).ToString(System.Globalization.CultureInfo.InvariantCulture) : lineId!,
                Name = name,
                NetUnitPrice = netUnitPrice,
                UnitCode = unitCode,
                Description = _Blank(description),
                UnitQuantity = unitQuantity,
                GrossUnitPrice = grossUnitPrice,
                BilledQuantity = billedQuantity,
                LineTotalAmount = lineTotalAmount ??
                    Math.Round((netUnitPrice ?? 0m) * billedQuantity / basis, 2, MidpointRounding.AwayFromZero),
                TaxType = taxType,
                TaxCategoryCode = categoryCode,
                TaxPercent = taxPercent,
                Comment = _Blank(comment),
                SellerAssignedID = _Blank(sellerAssignedId),
                BuyerAssignedID = _Blank(buyerAssignedId),
                DeliveryNoteID = _Blank(deliveryNoteId),
                DeliveryNoteDate = deliveryNoteDate,
                BuyerOrderLineID = _Blank(buyerOrderLineId),
                BuyerOrderID = _Blank(buyerOrderId),
                BuyerOrderDate = buyerOrderDate,
                BillingPeriodStart = billingPeriodStart,
                BillingPeriodEnd = billingPeriodEnd
            };
            TradeLineItems.Add(item);
            return item;
        }

        public void AddApplicableTradeTax(decimal basisAmount, decimal percent, decimal taxAmount, TaxTypes typeCode,
            TaxCategoryCodes categoryCode, string? exemptionReason = null, string? exemptionReasonCode = null,
            DateTime? taxPointDate = null, DateTypeCodes? dueDateTypeCode = null)
        {
            // Tax entries are stored as given and are not checked against the tax percentages or
            // totals of the lines.
            Taxes.Add(new TradeTax
            {
                BasisAmount = basisAmount, Percent = percent, TaxAmount = taxAmount, TypeCode = typeCode,
                CategoryCode = categoryCode, ExemptionReason = _Blank(exemptionReason),
                ExemptionReasonCode = _Blank(exemptionReasonCode), TaxPointDate = taxPointDate,
                DueDateTypeCode = dueDateTypeCode
            });
        }

        /// <summary>
        /// How the invoice is paid. The SEPA creditor identifier and mandate reference belong to
        /// direct debits.
        /// </summary>
        public void SetPaymentMeans(PaymentMeansTypeCodes paymentCode, string? information = null,
            string? identifikationsnummer = null, string? mandatsnummer = null)
        {
            // Each call overwrites all four fields. Leaving out the SEPA arguments clears values
            // set by an earlier call.
            PaymentMeansTypeCode = paymentCode;
            PaymentMeansInformation = _Blank(information);
            SepaCreditorIdentifier = _Blank(identifikationsnummer);
            SepaMandateReference = _Blank(mandatsnummer);
        }

        public void AddCreditorFinancialAccount(string? iban, string? bic, string? id = null, string? bankleitzahl = null,
            string? bankName = null, string? name = null)
        {
            CreditorBankAccounts.Add(new BankAccount
            {
                IBAN = _Blank(iban), BIC = _Blank(bic), ID = _Blank(id), Bankleitzahl = _Blank(bankleitzahl),
                BankName = _Blank(bankName), Name = _Blank(name)
            });
        }

        /// <summary>
        /// Payment terms with their due date. A cash discount (Skonto) of discountPercent within
        /// discountDays, and a second stage, are written into the terms text as #SKONTO# lines.
        /// </summary>
        public void AddTradePaymentTerms(string? description, DateTime? dueDate = null, int? discountDays = null,
            decimal? discountPercent = null, decimal? discountBaseAmount = null, int? secondDiscountDays = null,
            decimal? secondDiscountPercent = null, string? directDebitMandateId = null)
        {
            var terms = new PaymentTerms
            {
                Description = _Blank(description), DueDate = dueDate, DirectDebitMandateID = _Blank(directDebitMandateId)
            };
            // A discount stage is added only when both its days and its percent are given. The
            // second stage reuses the first stage's base amount.
            if (discountDays.HasValue && discountPercent.HasValue)
                terms.Discounts.Add(new PaymentDiscount { Days = discountDays.Value, Percent = discountPercent.Value, BaseAmount = discountBaseAmount });
            if (secondDiscountDays.HasValue && secondDiscountPercent.HasValue)
                terms.Discounts.Add(new PaymentDiscount { Days = secondDiscountDays.Value, Percent = secondDiscountPercent.Value, BaseAmount = discountBaseAmount });
            PaymentTermsList.Add(terms);
        }

        public void SetBillingPeriod(DateTime? billingPeriodStart, DateTime? billingPeriodEnd)
        {
            BillingPeriodStart = billingPeriodStart;
            BillingPeriodEnd = billingPeriodEnd;
        }

        /// <summary>The invoice this one refers to, e.g. the original of a correction.</summary>
        public void AddInvoiceReferencedDocument(string id, DateTime? issueDate = null, InvoiceType? type = null)
        {
            // Type may stay null when the referenced document's kind is unknown.
            InvoiceReferencedDocuments.Add(new ReferencedDocument { ID = id, IssueDate = issueDate, Type = type });
        }

        public void SetTotals(decimal lineTotalAmount, decimal chargeTotalAmount, decimal allowanceTotalAmount,
            decimal taxBasisAmount, decimal taxTotalAmount, decimal grandTotalAmount, decimal totalPrepaidAmount,
            decimal duePayableAmount, decimal? roundingAmount = null)
        {
            // Stored as given, with no check that the grand total equals the tax basis plus the
            // tax, or that the due amount equals the grand total minus the prepaid amount.
            LineTotalAmount = lineTotalAmount;
            ChargeTotalAmount = chargeTotalAmount;
            AllowanceTotalAmount = allowanceTotalAmount;
            TaxBasisAmount = taxBasisAmount;
            TaxTotalAmount = taxTotalAmount;
            GrandTotalAmount = grandTotalAmount;
            TotalPrepaidAmount = totalPrepaidAmount;
            DuePayableAmount = duePayableAmount;
            RoundingAmount = roundingAmount;
        }

        /// <summary>
        /// Writes the invoice as XML of the given version and profile. Needs a valid licence;
        /// without one nothing is written and the licence check's error is thrown.
        /// </summary>
        public void Save(string path, ZUGFeRDVersion version = ZUGFeRDVersion.Version25, Profile profile = Profile.Basic,
            ZUGFeRDFormats format = ZUGFeRDFormats.CII, XmlWriterSettings? settings = null)
        {
            // The licence check runs before FileMode.Create opens the file. When the check throws,
            // an existing file at the path is neither truncated nor replaced.
            _RequireLicense();
            // FileShare.None keeps other readers and writers out of the file while the XML is
            // written.
            using (var stream = new FileStream(path, FileMode.Create, FileAccess.Write, FileShare.None))
                CiiWriter.Write(this, stream, version, profile, format, settings);
        }

        /// <summary>Writes into the stream and leaves it open.</summary>
        public void Save(Stream stream, ZUGFeRDVersion version = ZUGFeRDVersion.Version25, Profile profile = Profile.Basic,
            ZUGFeRDFormats format = ZUGFeRDFormats.CII, XmlWriterSettings? settings = null)
        {
            _RequireLicense();
            // The licence is checked on every save, including saves to streams.
            CiiWriter.Write(this, stream, version, profile, format, settings);
        }

        private static void _RequireLicense()
        {
            // Passes the build date read from this assembly, the current local time, and a factory
            // that creates the validator. The rules that decide validity live in RequireValid.
            WellaRiaLicense.RequireValid(BuildDateReader.GetBuildDate(typeof(FacturXInvoice).Assembly), DateTime.Now,
                () => new LicenseValidator());
        }

        private static Party _FillParty(Party? party, string? name, string? postcode, string? city, string? street,
            string? additionalAddress, CountryCodes country, string? id, string? globalId, string? globalIdSchemeId,
            string? legalOrganizationId, string? addressLineThree, string? countrySubdivision)
        {
            // Reuses the given party, so fields this method does not set, such as the contact and
            // tax registrations, are left intact.
            party ??= new Party();
            // Unlike the other fields, the name is stored without _Blank, so a whitespace-only
            // name stays as given.
            party.Name = name;
            party.Postcode = _Blank(postcode);
            party.City = _Blank(city);
            party.Street = _Blank(street);
            party.AddressLineTwo = _Blank(additionalAddress);
            party.Country = country;
            party.ID = _Blank(id);
            party.GlobalID = _Blank(globalId);
            party.GlobalIDSchemeID = _Blank(globalIdSchemeId);
            party.LegalOrganizationID = _Blank(legalOrganizationId);
            party.AddressLineThree = _Blank(addressLineThree);
            party.CountrySubdivision = _Blank(countrySubdivision);
            return party;
        }

        private static string? _Blank(string? value)
        {
            // Returns null for null, empty or whitespace-only input. Any other value is returned
            // untrimmed.
            return string.IsNullOrWhiteSpace(value) ? null : value;
        }
    }
}
