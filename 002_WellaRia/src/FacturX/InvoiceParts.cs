/*
 * Plain data holders for the parts of an invoice: contact persons, tax registrations, notes, tax
 * totals per category and rate, bank accounts, payment terms with cash discounts, and referenced
 * documents. None of them has logic of its own. Required strings start as empty strings, so they
 * are never null, while optional values are nullable and null means not given. PaymentTerms owns
 * its discount list, which is created with the object and can only be filled, not replaced.
 */
using System;
using System.Collections.Generic;

namespace WellaRia.FacturX
{
    /// <summary>Contact person of a party.</summary>
    internal sealed class Contact
    {
        internal string? Name { get; set; }
        internal string? OrgUnit { get; set; }
        internal string? EmailAddress { get; set; }
        internal string? PhoneNo { get; set; }
        internal string? FaxNo { get; set; }
    }

    /// <summary>
    /// ID starts as an empty string, and SchemeID takes the enum's zero value until it is assigned.
    /// </summary>
    internal sealed class TaxRegistration
    {
        internal string ID { get; set; } = "";
        internal TaxRegistrationSchemeID SchemeID { get; set; }
    }

    internal sealed class Note
    {
        internal string Content { get; set; } = "";
        internal string? SubjectCode { get; set; }
        internal string? ContentCode { get; set; }
    }

    /// <summary>Tax of one category and rate over the whole document.</summary>
    internal sealed class TradeTax
    {
        /// <summary>
        /// The three amounts are set independently, and nothing here derives TaxAmount from
        /// BasisAmount and Percent. A basis of 100 at 19 percent holds a TaxAmount of 19 only if
        /// the caller sets it.
        /// </summary>
        internal decimal BasisAmount { get; set; }
        internal decimal Percent { get; set; }
        internal decimal TaxAmount { get; set; }
        internal TaxTypes TypeCode { get; set; }
        internal TaxCategoryCodes CategoryCode { get; set; }
        internal string? ExemptionReason { get; set; }
        internal string? ExemptionReasonCode { get; set; }
        internal DateTime? TaxPointDate { get; set; }
        internal DateTypeCodes? DueDateTypeCode { get; set; }
    }

    internal sealed class BankAccount
    {
        internal string? IBAN { get; set; }
        internal string? BIC { get; set; }
        internal string? ID { get; set; }
        internal string? Bankleitzahl { get; set; }
        internal string? BankName { get; set; }
        internal string? Name { get; set; }
    }

    /// <summary>Cash discount (Skonto): the percentage granted when paid within the days.</summary>
    internal sealed class PaymentDiscount
    {
        /// <summary>
        /// Days and Percent default to 0, while a null BaseAmount means no base amount is given.
        /// </summary>
        internal int Days { get; set; }
        internal decimal Percent { get; set; }
        internal decimal? BaseAmount { get; set; }
    }

    internal sealed class PaymentTerms
    {
        internal string? Description { get; set; }
        internal DateTime? DueDate { get; set; }
        internal string? DirectDebitMandateID { get; set; }
        /// <summary>
        /// The list is getter-only and created with the object, so it is never null and discounts
        /// are added to it.
        /// </summary>
        internal List<PaymentDiscount> Discounts { get; } = new List<PaymentDiscount>();
    }

    internal sealed class ReferencedDocument
    {
        internal string ID { get; set; } = "";
        internal DateTime? IssueDate { get; set; }
        /// <summary>
        /// A null Type means the referenced document states no invoice type.
        /// </summary>
        internal InvoiceType? Type { get; set; }
    }
}
