/*
 * Holds one invoice line as plain settable values with no logic: its identity, item texts, prices,
 * quantity and unit, tax, total, and references to delivery, order and billing period.
 */
using System;

namespace WellaRia.FacturX
{
    /// <summary>One invoice line: the item, its prices, the billed quantity and the line's tax.</summary>
    public class TradeLineItem
    {
        /// <summary>
        /// LineID starts as an empty string rather than null.
        /// </summary>
        internal string LineID { get; set; } = "";
        internal string? Comment { get; set; }
        internal string? Name { get; set; }
        internal string? Description { get; set; }
        internal string? SellerAssignedID { get; set; }
        internal string? BuyerAssignedID { get; set; }
        /// <summary>
        /// Both unit prices and UnitQuantity are nullable, so null means not given, unlike
        /// BilledQuantity, which defaults to 0.
        /// </summary>
        internal decimal? GrossUnitPrice { get; set; }
        internal decimal? NetUnitPrice { get; set; }
        internal decimal? UnitQuantity { get; set; }
        internal decimal BilledQuantity { get; set; }
        internal QuantityCodes UnitCode { get; set; }
        internal TaxTypes TaxType { get; set; }
        internal TaxCategoryCodes TaxCategoryCode { get; set; }
        internal decimal TaxPercent { get; set; }
        /// <summary>
        /// LineTotalAmount is stored, not computed: a BilledQuantity of 3 at a NetUnitPrice of 2.50
        /// holds 7.50 only if that value is set.
        /// </summary>
        internal decimal LineTotalAmount { get; set; }
        internal string? DeliveryNoteID { get; set; }
        internal DateTime? DeliveryNoteDate { get; set; }
        internal string? BuyerOrderLineID { get; set; }
        internal string? BuyerOrderID { get; set; }
        internal DateTime? BuyerOrderDate { get; set; }
        /// <summary>
        /// Start and end are set independently, and nothing here checks their order.
        /// </summary>
        internal DateTime? BillingPeriodStart { get; set; }
        internal DateTime? BillingPeriodEnd { get; set; }
    }
}
