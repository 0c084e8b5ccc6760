namespace WellaRia.FacturX
{
    /// <summary>
    /// Document type codes (UNTDID 1001) written as the invoice's TypeCode. The numeric value of
    /// each member is its code. FinalInvoice is a commercial invoice like Invoice, and Advice is
    /// the advance-payment request, the same code as PrepaymentInvoice; a loaded document reads
    /// back as the first member with its code.
    /// </summary>
    public enum InvoiceType
    {
        [EnumStringValue("380")]
        Invoice = 380,
        [EnumStringValue("380")]
        FinalInvoice = 380,
        [EnumStringValue("381")]
        CreditNote = 381,
        [EnumStringValue("386")]
        PrepaymentInvoice = 386,
        [EnumStringValue("386")]
        Advice = 386
    }

    /// <summary>Tax type codes (UNTDID 5153).</summary>
    public enum TaxTypes
    {
        [EnumStringValue("VAT")]
        VAT
    }

    /// <summary>VAT category codes (UNTDID 5305); S is the standard rate.</summary>
    public enum TaxCategoryCodes
    {
        [EnumStringValue("S")]
        S
    }

    /// <summary>
    /// Schemes of a party's tax registration: FC is the national tax number (Steuernummer), VA the
    /// VAT identification number. USTIN names the VAT identification number too.
    /// </summary>
    public enum TaxRegistrationSchemeID
    {
        [EnumStringValue("FC")]
        FC,
        [EnumStringValue("VA")]
        VA,
        [EnumStringValue("VA")]
        USTIN = VA
    }

    /// <summary>Unit codes (UN/ECE Recommendation 20) of line quantities.</summary>
    public enum QuantityCodes
    {
        /// <summary>One (piece), the default unit.</summary>
        [EnumStringValue("C62")]
        C62,
        /// <summary>Piece.</summary>
        [EnumStringValue("H87")]
        H87,
        /// <summary>Hour.</summary>
        [EnumStringValue("HUR")]
        HUR,
        /// <summary>Day.</summary>
        [EnumStringValue("DAY")]
        DAY,
        /// <summary>Month.</summary>
        [EnumStringValue("MON")]
        MON
    }

    /// <summary>
    /// Schemes of electronic addresses (EAS code list). The three members are one scheme, e-mail,
    /// written as EM.
    /// </summary>
    public enum ElectronicAddressSchemeIdentifiers
    {
        [EnumStringValue("EM")]
        EM,
        [EnumStringValue("EM")]
        EmailAddress = EM,
        [EnumStringValue("EM")]
        BusinessemailURIcurrentlyEmailaddressSEulnofrfc4812 = EM
    }

    /// <summary>
    /// Payment means codes (UNTDID 4461). Both members are code 58, the SEPA credit transfer.
    /// </summary>
    public enum PaymentMeansTypeCodes
    {
        [EnumStringValue("58")]
        SEPACreditTransfer = 58,
        [EnumStringValue("58")]
        Item58_SEPACreditTransfer = 58
    }
}
