/*
 * Declares three enums, each member tagged with an EnumStringValue attribute whose first argument
 * is the code text for that member and whose second argument is an empty string array on every
 * member here. The country and currency enums list two-letter and three-letter codes and give no
 * explicit numbers, so C# numbers each member from zero in declaration order and a member's number
 * depends on how many members sit above it. The date-type enum instead fixes its three values to
 * the same numbers its code strings hold, so number and code agree. For all but one member, the
 * member name matches its code text.
 */
using System.Xml.Serialization;
using System.Xml.Schema;


namespace WellaRia.FacturX
{
    /// <summary>
    /// Holds 251 members. None has an explicit number, so C# numbers them from 0 in declaration
    /// order: AD is 0, AE is 1, and so on up to XI at 250. Inserting a member anywhere before the
    /// end shifts every later number by one, which changes what any stored or cast integer means;
    /// appending after XI keeps existing numbers intact. default(CountryCodes) is AD, because AD
    /// holds 0, so an unset field of this type reads as AD rather than as an empty or missing
    /// country.
    /// </summary>
    public enum CountryCodes
    {
        /// <summary>
        /// The first attribute argument is the exact code text and equals the member name here, so
        /// AD's ToString() and its attribute string are both "AD"; the second argument is an empty
        /// array, as on every member in this file.
        /// </summary>
        [EnumStringValue("AD", new string[] { })]
        AD,
        /// <summary>
        /// AE is 1, one more than AD; each later member is one more than the one before, so a
        /// member's number is simply its zero-based position in this list.
        /// </summary>
        [EnumStringValue("AE", new string[] { })]
        AE,
        [EnumStringValue("AF", new string[] { })]
        AF,
        [EnumStringValue("AG", new string[] { })]
        AG,
        [EnumStringValue("AI", new string[] { })]
        AI,
        [EnumStringValue("AL", new string[] { })]
        AL,
        [EnumStringValue("AM", new string[] { })]
        AM,
        [EnumStringValue("AO", new string[] { })]
        AO,
        [EnumStringValue("AQ", new string[] { })]
        AQ,
        [EnumStringValue("AR", new string[] { })]
        AR,
        /// <summary>
        /// AS, and further down DO, IN and IS, compile as member names only because the C# keywords
        /// as, do, in and is are lowercase and identifiers are case-sensitive; lowercasing these
        /// names would stop the file from compiling.
        /// </summary>
        [EnumStringValue("AS", new string[] { })]
        AS,
        [EnumStringValue("AT", new string[] { })]
        AT,
        [EnumStringValue("AU", new string[] { })]
        AU,
        [EnumStringValue("AW", new string[] { })]
        AW,
        [EnumStringValue("AX", new string[] { })]
        AX,
        [EnumStringValue("AZ", new string[] { })]
        AZ,
        [EnumStringValue("BA", new string[] { })]
        BA,
        [EnumStringValue("BB", new string[] { })]
        BB,
        [EnumStringValue("BD", new string[] { })]
        BD,
        [EnumStringValue("BE", new string[] { })]
        BE,
        [EnumStringValue("BF", new string[] { })]
        BF,
        [EnumStringValue("BG", new string[] { })]
        BG,
        [EnumStringValue("BH", new string[] { })]
        BH,
        [EnumStringValue("BI", new string[] { })]
        BI,
        [EnumStringValue("BJ", new string[] { })]
        BJ,
        [EnumStringValue("BL", new string[] { })]
        BL,
        [EnumStringValue("BM", new string[] { })]
        BM,
        [EnumStringValue("BN", new string[] { })]
        BN,
        [EnumStringValue("BO", new string[] { })]
        BO,
        [EnumStringValue("BQ", new string[] { })]
        BQ,
        [EnumStringValue("BR", new string[] { })]
        BR,
        [EnumStringValue("BS", new string[] { })]
        BS,
        [EnumStringValue("BT", new string[] { })]
        BT,
        [EnumStringValue("BV", new string[] { })]
        BV,
        [EnumStringValue("BW", new string[] { })]
        BW,
        [EnumStringValue("BY", new string[] { })]
        BY,
        [EnumStringValue("BZ", new string[] { })]
        BZ,
        [EnumStringValue("CA", new string[] { })]
        CA,
        [EnumStringValue("CC", new string[] { })]
        CC,
        [EnumStringValue("CD", new string[] { })]
        CD,
        [EnumStringValue("CF", new string[] { })]
        CF,
        [EnumStringValue("CG", new string[] { })]
        CG,
        [EnumStringValue("CH", new string[] { })]
        CH,
        [EnumStringValue("CI", new string[] { })]
        CI,
        [EnumStringValue("CK", new string[] { })]
        CK,
        [EnumStringValue("CL", new string[] { })]
        CL,
        [EnumStringValue("CM", new string[] { })]
        CM,
        [EnumStringValue("CN", new string[] { })]
        CN,
        [EnumStringValue("CO", new string[] { })]
        CO,
        [EnumStringValue("CR", new string[] { })]
        CR,
        [EnumStringValue("CU", new string[] { })]
        CU,
        [EnumStringValue("CV", new string[] { })]
        CV,
        [EnumStringValue("CW", new string[] { })]
        CW,
        [EnumStringValue("CX", new string[] { })]
        CX,
        [EnumStringValue("CY", new string[] { })]
        CY,
        [EnumStringValue("CZ", new string[] { })]
        CZ,
        [EnumStringValue("DE", new string[] { })]
        DE,
        [EnumStringValue("DJ", new string[] { })]
        DJ,
        [EnumStringValue("DK", new string[] { })]
        DK,
        [EnumStringValue("DM", new string[] { })]
        DM,
        [EnumStringValue("DO", new string[] { })]
        DO,
        [EnumStringValue("DZ", new string[] { })]
        DZ,
        [EnumStringValue("EC", new string[] { })]
        EC,
        [EnumStringValue("EE", new string[] { })]
        EE,
        [EnumStringValue("EG", new string[] { })]
        EG,
        [EnumStringValue("EH", new string[] { })]
        EH,
        [EnumStringValue("ER", new string[] { })]
        ER,
        [EnumStringValue("ES", new string[] { })]
        ES,
        [EnumStringValue("ET", new string[] { })]
        ET,
        [EnumStringValue("FI", new string[] { })]
        FI,
        [EnumStringValue("FJ", new string[] { })]
        FJ,
        [EnumStringValue("FK", new string[] { })]
        FK,
        [EnumStringValue("FM", new string[] { })]
        FM,
        [EnumStringValue("FO", new string[] { })]
        FO,
        [EnumStringValue("FR", new string[] { })]
        FR,
        [EnumStringValue("GA", new string[] { })]
        GA,
        /// <summary>
        /// GB sits at position 76, so (CountryCodes)76 yields GB only while exactly 76 members
        /// precede it; adding a code above it would make 76 mean FR's neighbour instead.
        /// </summary>
        [EnumStringValue("GB", new string[] { })]
        GB,
        [EnumStringValue("GD", new string[] { })]
        GD,
        [EnumStringValue("GE", new string[] { })]
        GE,
        [EnumStringValue("GF", new string[] { })]
        GF,
        [EnumStringValue("GG", new string[] { })]
        GG,
        [EnumStringValue("GH", new string[] { })]
        GH,
        [EnumStringValue("GI", new string[] { })]
        GI,
        [EnumStringValue("GL", new string[] { })]
        GL,
        [EnumStringValue("GM", new string[] { })]
        GM,
        [EnumStringValue("GN", new string[] { })]
        GN,
        [EnumStringValue("GP", new string[] { })]
        GP,
        [EnumStringValue("GQ", new string[] { })]
        GQ,
        [EnumStringValue("GR", new string[] { })]
        GR,
        [EnumStringValue("GS", new string[] { })]
        GS,
        [EnumStringValue("GT", new string[] { })]
        GT,
        [EnumStringValue("GU", new string[] { })]
        GU,
        [EnumStringValue("GW", new string[] { })]
        GW,
        [EnumStringValue("GY", new string[] { })]
        GY,
        [EnumStringValue("HK", new string[] { })]
        HK,
        [EnumStringValue("HM", new string[] { })]
        HM,
        [EnumStringValue("HN", new string[] { })]
        HN,
        [EnumStringValue("HR", new string[] { })]
        HR,
        [EnumStringValue("HT", new string[] { })]
        HT,
        [EnumStringValue("HU", new string[] { })]
        HU,
        [EnumStringValue("ID", new string[] { })]
        ID,
        [EnumStringValue("IE", new string[] { })]
        IE,
        [EnumStringValue("IL", new string[] { })]
        IL,
        [EnumStringValue("IM", new string[] { })]
        IM,
        [EnumStringValue("IN", new string[] { })]
        IN,
        [EnumStringValue("IO", new string[] { })]
        IO,
        [EnumStringValue("IQ", new string[] { })]
        IQ,
        [EnumStringValue("IR", new string[] { })]
        IR,
        [EnumStringValue("IS", new string[] { })]
        IS,
        [EnumStringValue("IT", new string[] { })]
        IT,
        [EnumStringValue("JE", new string[] { })]
        JE,
        [EnumStringValue("JM", new string[] { })]
        JM,
        [EnumStringValue("JO", new string[] { })]
        JO,
        [EnumStringValue("JP", new string[] { })]
        JP,
        [EnumStringValue("KE", new string[] { })]
        KE,
        [EnumStringValue("KG", new string[] { })]
        KG,
        [EnumStringValue("KH", new string[] { })]
        KH,
        [EnumStringValue("KI", new string[] { })]
        KI,
        [EnumStringValue("KM", new string[] { })]
        KM,
        [EnumStringValue("KN", new string[] { })]
        KN,
        [EnumStringValue("KP", new string[] { })]
        KP,
        [EnumStringValue("KR", new string[] { })]
        KR,
        [EnumStringValue("KW", new string[] { })]
        KW,
        [EnumStringValue("KY", new string[] { })]
        KY,
        [EnumStringValue("KZ", new string[] { })]
        KZ,
        [EnumStringValue("LA", new string[] { })]
        LA,
        [EnumStringValue("LB", new string[] { })]
        LB,
        [EnumStringValue("LC", new string[] { })]
        LC,
        [EnumStringValue("LI", new string[] { })]
        LI,
        [EnumStringValue("LK", new string[] { })]
        LK,
        [EnumStringValue("LR", new string[] { })]
        LR,
        [EnumStringValue("LS", new string[] { })]
        LS,
        [EnumStringValue("LT", new string[] { })]
        LT,
        [EnumStringValue("LU", new string[] { })]
        LU,
        [EnumStringValue("LV", new string[] { })]
        LV,
        [EnumStringValue("LY", new string[] { })]
        LY,
        [EnumStringValue("MA", new string[] { })]
        MA,
        [EnumStringValue("MC", new string[] { })]
        MC,
        [EnumStringValue("MD", new string[] { })]
        MD,
        [EnumStringValue("ME", new string[] { })]
        ME,
        [EnumStringValue("MF", new string[] { })]
        MF,
        [EnumStringValue("MG", new string[] { })]
        MG,
        [EnumStringValue("MH", new string[] { })]
        MH,
        [EnumStringValue("MK", new string[] { })]
        MK,
        [EnumStringValue("ML", new string[] { })]
        ML,
        [EnumStringValue("MM", new string[] { })]
        MM,
        [EnumStringValue("MN", new string[] { })]
        MN,
        [EnumStringValue("MO", new string[] { })]
        MO,
        [EnumStringValue("MP", new string[] { })]
        MP,
        [EnumStringValue("MQ", new string[] { })]
        MQ,
        [EnumStringValue("MR", new string[] { })]
        MR,
        [EnumStringValue("MS", new string[] { })]
        MS,
        [EnumStringValue("MT", new string[] { })]
        MT,
        [EnumStringValue("MU", new string[] { })]
        MU,
        [EnumStringValue("MV", new string[] { })]
        MV,
        [EnumStringValue("MW", new string[] { })]
        MW,
        [EnumStringValue("MX", new string[] { })]
        MX,
        [EnumStringValue("MY", new string[] { })]
        MY,
        [EnumStringValue("MZ", new string[] { })]
        MZ,
        [EnumStringValue("NA", new string[] { })]
        NA,
        [EnumStringValue("NC", new string[] { })]
        NC,
        [EnumStringValue("NE", new string[] { })]
        NE,
        [EnumStringValue("NF", new string[] { })]
        NF,
        [EnumStringValue("NG", new string[] { })]
        NG,
        [EnumStringValue("NI", new string[] { })]
        NI,
        [EnumStringValue("NL", new string[] { })]
        NL,
        [EnumStringValue("NO", new string[] { })]
        NO,
        [EnumStringValue("NP", new string[] { })]
        NP,
        [EnumStringValue("NR", new string[] { })]
        NR,
        [EnumStringValue("NU", new string[] { })]
        NU,
        [EnumStringValue("NZ", new string[] { })]
        NZ,
        [EnumStringValue("OM", new string[] { })]
        OM,
        [EnumStringValue("PA", new string[] { })]
        PA,
        [EnumStringValue("PE", new string[] { })]
        PE,
        [EnumStringValue("PF", new string[] { })]
        PF,
        [EnumStringValue("PG", new string[] { })]
        PG,
        [EnumStringValue("PH", new string[] { })]
        PH,
        [EnumStringValue("PK", new string[] { })]
        PK,
        [EnumStringValue("PL", new string[] { })]
        PL,
        [EnumStringValue("PM", new string[] { })]
        PM,
        [EnumStringValue("PN", new string[] { })]
        PN,
        [EnumStringValue("PR", new string[] { })]
        PR,
        [EnumStringValue("PS", new string[] { })]
        PS,
        [EnumStringValue("PT", new string[] { })]
        PT,
        [EnumStringValue("PW", new string[] { })]
        PW,
        [EnumStringValue("PY", new string[] { })]
        PY,
        [EnumStringValue("QA", new string[] { })]
        QA,
        [EnumStringValue("RE", new string[] { })]
        RE,
        [EnumStringValue("RO", new string[] { })]
        RO,
        [EnumStringValue("RS", new string[] { })]
        RS,
        [EnumStringValue("RU", new string[] { })]
        RU,
        [EnumStringValue("RW", new string[] { })]
        RW,
        [EnumStringValue("SA", new string[] { })]
        SA,
        [EnumStringValue("SB", new string[] { })]
        SB,
        [EnumStringValue("SC", new string[] { })]
        SC,
        [EnumStringValue("SD", new string[] { })]
        SD,
        [EnumStringValue("SE", new string[] { })]
        SE,
        [EnumStringValue("SG", new string[] { })]
        SG,
        [EnumStringValue("SH", new string[] { })]
        SH,
        [EnumStringValue("SI", new string[] { })]
        SI,
        [EnumStringValue("SJ", new string[] { })]
        SJ,
        [EnumStringValue("SK", new string[] { })]
        SK,
        [EnumStringValue("SL", new string[] { })]
        SL,
        [EnumStringValue("SM", new string[] { })]
        SM,
        [EnumStringValue("SN", new string[] { })]
        SN,
        [EnumStringValue("SO", new string[] { })]
        SO,
        [EnumStringValue("SR", new string[] { })]
        SR,
        [EnumStringValue("SS", new string[] { })]
        SS,
        [EnumStringValue("ST", new string[] { })]
        ST,
        [EnumStringValue("SV", new string[] { })]
        SV,
        [EnumStringValue("SX", new string[] { })]
        SX,
        [EnumStringValue("SY", new string[] { })]
        SY,
        [EnumStringValue("SZ", new string[] { })]
        SZ,
        [EnumStringValue("TC", new string[] { })]
        TC,
        [EnumStringValue("TD", new string[] { })]
        TD,
        [EnumStringValue("TF", new string[] { })]
        TF,
        [EnumStringValue("TG", new string[] { })]
        TG,
        [EnumStringValue("TH", new string[] { })]
        TH,
        [EnumStringValue("TJ", new string[] { })]
        TJ,
        [EnumStringValue("TK", new string[] { })]
        TK,
        [EnumStringValue("TL", new string[] { })]
        TL,
        [EnumStringValue("TM", new string[] { })]
        TM,
        [EnumStringValue("TN", new string[] { })]
        TN,
        [EnumStringValue("TO", new string[] { })]
        TO,
        [EnumStringValue("TR", new string[] { })]
        TR,
        [EnumStringValue("TT", new string[] { })]
        TT,
        [EnumStringValue("TV", new string[] { })]
        TV,
        [EnumStringValue("TW", new string[] { })]
        TW,
        [EnumStringValue("TZ", new string[] { })]
        TZ,
        [EnumStringValue("UA", new string[] { })]
        UA,
        [EnumStringValue("UG", new string[] { })]
        UG,
        [EnumStringValue("UM", new string[] { })]
        UM,
        [EnumStringValue("US", new string[] { })]
        US,
        [EnumStringValue("UY", new string[] { })]
        UY,
        [EnumStringValue("UZ", new string[] { })]
        UZ,
        [EnumStringValue("VA", new string[] { })]
        VA,
        [EnumStringValue("VC", new string[] { })]
        VC,
        [EnumStringValue("VE", new string[] { })]
        VE,
        [EnumStringValue("VG", new string[] { })]
        VG,
        [EnumStringValue("VI", new string[] { })]
        VI,
        [EnumStringValue("VN", new string[] { })]
        VN,
        [EnumStringValue("VU", new string[] { })]
        VU,
        [EnumStringValue("WF", new string[] { })]
        WF,
        [EnumStringValue("WS", new string[] { })]
        WS,
        [EnumStringValue("YE", new string[] { })]
        YE,
        [EnumStringValue("YT", new string[] { })]
        YT,
        [EnumStringValue("ZA", new string[] { })]
        ZA,
        [EnumStringValue("ZM", new string[] { })]
        ZM,
        /// <summary>
        /// ZW, at 248, ends the alphabetical run; the two members after it break that order, so
        /// sorting by number no longer matches sorting by member name or by code text for the last
        /// three entries.
        /// </summary>
        [EnumStringValue("ZW", new string[] { })]
        ZW,
        /// <summary>
        /// A C# identifier cannot begin with a digit, so the member is named _1A while its
        /// attribute keeps the code "1A". Here ToString() yields "_1A", which differs from the
        /// code, so writing the member name instead of the attribute string would emit the wrong
        /// text. Its number is 249.
        /// </summary>
        [EnumStringValue("1A", new string[] { })]
        _1A,
        /// <summary>
        /// Placed after _1A rather than between WS and YE, XI takes the highest number, 250; moving
        /// it to its alphabetical slot would give it 244 and push YE through _1A up by one each.
        /// </summary>
        [EnumStringValue("XI", new string[] { })]
        XI

    }
    /// <summary>
    /// Holds 177 three-letter codes, each member name identical to its attribute string, so
    /// ToString() and the code text agree for every member. Numbering is implicit from 0 in
    /// declaration order: AED is 0 and is also default(CurrencyCodes), EUR is 45, USD is 144 and
    /// ZWG is 176. Inserting a new code in its alphabetical slot renumbers every member after it,
    /// so persisted integers would then point to other currencies, while names and code strings
    /// stay the same across such a change.
    /// </summary>
    public enum CurrencyCodes
    {
        /// <summary>
        /// AED opens the list at 0; every member from here to ZWG follows the same pattern of code
        /// text plus an empty array, and none sets an explicit value.
        /// </summary>
        [EnumStringValue("AED", new string[] { })]
        AED,
        [EnumStringValue("AFN", new string[] { })]
        AFN,
        [EnumStringValue("ALL", new string[] { })]
        ALL,
        [EnumStringValue("AMD", new string[] { })]
        AMD,
        [EnumStringValue("AOA", new string[] { })]
        AOA,
        [EnumStringValue("ARS", new string[] { })]
        ARS,
        [EnumStringValue("AUD", new string[] { })]
        AUD,
        [EnumStringValue("AWG", new string[] { })]
        AWG,
        [EnumStringValue("AZN", new string[] { })]
        AZN,
        [EnumStringValue("BAM", new string[] { })]
        BAM,
        [EnumStringValue("BBD", new string[] { })]
        BBD,
        [EnumStringValue("BDT", new string[] { })]
        BDT,
        [EnumStringValue("BHD", new string[] { })]
        BHD,
        [EnumStringValue("BIF", new string[] { })]
        BIF,
        [EnumStringValue("BMD", new string[] { })]
        BMD,
        [EnumStringValue("BND", new string[] { })]
        BND,
        [EnumStringValue("BOB", new string[] { })]
        BOB,
        [EnumStringValue("BOV", new string[] { })]
        BOV,
        [EnumStringValue("BRL", new string[] { })]
        BRL,
        [EnumStringValue("BSD", new string[] { })]
        BSD,
        [EnumStringValue("BTN", new string[] { })]
        BTN,
        [EnumStringValue("BWP", new string[] { })]
        BWP,
        [EnumStringValue("BYN", new string[] { })]
        BYN,
        [EnumStringValue("BZD", new string[] { })]
        BZD,
        [EnumStringValue("CAD", new string[] { })]
        CAD,
        [EnumStringValue("CDF", new string[] { })]
        CDF,
        [EnumStringValue("CHE", new string[] { })]
        CHE,
        [EnumStringValue("CHF", new string[] { })]
        CHF,
        [EnumStringValue("CHW", new string[] { })]
        CHW,
        [EnumStringValue("CLF", new string[] { })]
        CLF,
        [EnumStringValue("CLP", new string[] { })]
        CLP,
        [EnumStringValue("CNY", new string[] { })]
        CNY,
        [EnumStringValue("COP", new string[] { })]
        COP,
        [EnumStringValue("COU", new string[] { })]
        COU,
        [EnumStringValue("CRC", new string[] { })]
        CRC,
        [EnumStringValue("CUP", new string[] { })]
        CUP,
        [EnumStringValue("CVE", new string[] { })]
        CVE,
        [EnumStringValue("CZK", new string[] { })]
        CZK,
        [EnumStringValue("DJF", new string[] { })]
        DJF,
        [EnumStringValue("DKK", new string[] { })]
        DKK,
        [EnumStringValue("DOP", new string[] { })]
        DOP,
        [EnumStringValue("DZD", new string[] { })]
        DZD,
        [EnumStringValue("EGP", new string[] { })]
        EGP,
        [EnumStringValue("ERN", new string[] { })]
        ERN,
        [EnumStringValue("ETB", new string[] { })]
        ETB,
        /// <summary>
        /// EUR has value 45 because 45 members precede it; a cast such as (CurrencyCodes)45 yields
        /// EUR only while that ordering holds.
        /// </summary>
        [EnumStringValue("EUR", new string[] { })]
        EUR,
        [EnumStringValue("FJD", new string[] { })]
        FJD,
        [EnumStringValue("FKP", new string[] { })]
        FKP,
        [EnumStringValue("GBP", new string[] { })]
        GBP,
        [EnumStringValue("GEL", new string[] { })]
        GEL,
        [EnumStringValue("GHS", new string[] { })]
        GHS,
        [EnumStringValue("GIP", new string[] { })]
        GIP,
        [EnumStringValue("GMD", new string[] { })]
        GMD,
        [EnumStringValue("GNF", new string[] { })]
        GNF,
        [EnumStringValue("GTQ", new string[] { })]
        GTQ,
        [EnumStringValue("GYD", new string[] { })]
        GYD,
        [EnumStringValue("HKD", new string[] { })]
        HKD,
        [EnumStringValue("HNL", new string[] { })]
        HNL,
        [EnumStringValue("HTG", new string[] { })]
        HTG,
        [EnumStringValue("HUF", new string[] { })]
        HUF,
        [EnumStringValue("IDR", new string[] { })]
        IDR,
        [EnumStringValue("ILS", new string[] { })]
        ILS,
        [EnumStringValue("INR", new string[] { })]
        INR,
        [EnumStringValue("IQD", new string[] { })]
        IQD,
        [EnumStringValue("IRR", new string[] { })]
        IRR,
        [EnumStringValue("ISK", new string[] { })]
        ISK,
        [EnumStringValue("JMD", new string[] { })]
        JMD,
        [EnumStringValue("JOD", new string[] { })]
        JOD,
        [EnumStringValue("JPY", new string[] { })]
        JPY,
        [EnumStringValue("KES", new string[] { })]
        KES,
        [EnumStringValue("KGS", new string[] { })]
        KGS,
        [EnumStringValue("KHR", new string[] { })]
        KHR,
        [EnumStringValue("KMF", new string[] { })]
        KMF,
        [EnumStringValue("KPW", new string[] { })]
        KPW,
        [EnumStringValue("KRW", new string[] { })]
        KRW,
        [EnumStringValue("KWD", new string[] { })]
        KWD,
        [EnumStringValue("KYD", new string[] { })]
        KYD,
        [EnumStringValue("KZT", new string[] { })]
        KZT,
        [EnumStringValue("LAK", new string[] { })]
        LAK,
        [EnumStringValue("LBP", new string[] { })]
        LBP,
        [EnumStringValue("LKR", new string[] { })]
        LKR,
        [EnumStringValue("LRD", new string[] { })]
        LRD,
        [EnumStringValue("LSL", new string[] { })]
        LSL,
        [EnumStringValue("LYD", new string[] { })]
        LYD,
        [EnumStringValue("MAD", new string[] { })]
        MAD,
        [EnumStringValue("MDL", new string[] { })]
        MDL,
        [EnumStringValue("MGA", new string[] { })]
        MGA,
        [EnumStringValue("MKD", new string[] { })]
        MKD,
        [EnumStringValue("MMK", new string[] { })]
        MMK,
        [EnumStringValue("MNT", new string[] { })]
        MNT,
        [EnumStringValue("MOP", new string[] { })]
        MOP,
        [EnumStringValue("MRU", new string[] { })]
        MRU,
        [EnumStringValue("MUR", new string[] { })]
        MUR,
        [EnumStringValue("MVR", new string[] { })]
        MVR,
        [EnumStringValue("MWK", new string[] { })]
        MWK,
        [EnumStringValue("MXN", new string[] { })]
        MXN,
        [EnumStringValue("MXV", new string[] { })]
        MXV,
        [EnumStringValue("MYR", new string[] { })]
        MYR,
        [EnumStringValue("MZN", new string[] { })]
        MZN,
        [EnumStringValue("NAD", new string[] { })]
        NAD,
        [EnumStringValue("NGN", new string[] { })]
        NGN,
        [EnumStringValue("NIO", new string[] { })]
        NIO,
        [EnumStringValue("NOK", new string[] { })]
        NOK,
        [EnumStringValue("NPR", new string[] { })]
        NPR,
        [EnumStringValue("NZD", new string[] { })]
        NZD,
        [EnumStringValue("OMR", new string[] { })]
        OMR,
        [EnumStringValue("PAB", new string[] { })]
        PAB,
        [EnumStringValue("PEN", new string[] { })]
        PEN,
        [EnumStringValue("PGK", new string[] { })]
        PGK,
        [EnumStringValue("PHP", new string[] { })]
        PHP,
        [EnumStringValue("PKR", new string[] { })]
        PKR,
        [EnumStringValue("PLN", new string[] { })]
        PLN,
        [EnumStringValue("PYG", new string[] { })]
        PYG,
        [EnumStringValue("QAR", new string[] { })]
        QAR,
        [EnumStringValue("RON", new string[] { })]
        RON,
        [EnumStringValue("RSD", new string[] { })]
        RSD,
        [EnumStringValue("RUB", new string[] { })]
        RUB,
        [EnumStringValue("RWF", new string[] { })]
        RWF,
        [EnumStringValue("SAR", new string[] { })]
        SAR,
        [EnumStringValue("SBD", new string[] { })]
        SBD,
        [EnumStringValue("SCR", new string[] { })]
        SCR,
        [EnumStringValue("SDG", new string[] { })]
        SDG,
        [EnumStringValue("SEK", new string[] { })]
        SEK,
        [EnumStringValue("SGD", new string[] { })]
        SGD,
        [EnumStringValue("SHP", new string[] { })]
        SHP,
        [EnumStringValue("SLE", new string[] { })]
        SLE,
        [EnumStringValue("SOS", new string[] { })]
        SOS,
        [EnumStringValue("SRD", new string[] { })]
        SRD,
        [EnumStringValue("SSP", new string[] { })]
        SSP,
        [EnumStringValue("STN", new string[] { })]
        STN,
        [EnumStringValue("SVC", new string[] { })]
        SVC,
        [EnumStringValue("SYP", new string[] { })]
        SYP,
        [EnumStringValue("SZL", new string[] { })]
        SZL,
        [EnumStringValue("THB", new string[] { })]
        THB,
        [EnumStringValue("TJS", new string[] { })]
        TJS,
        [EnumStringValue("TMT", new string[] { })]
        TMT,
        [EnumStringValue("TND", new string[] { })]
        TND,
        [EnumStringValue("TOP", new string[] { })]
        TOP,
        /// <summary>
        /// TRY is a legal member name because the keyword try is lowercase and C# identifiers are
        /// case-sensitive.
        /// </summary>
        [EnumStringValue("TRY", new string[] { })]
        TRY,
        [EnumStringValue("TTD", new string[] { })]
        TTD,
        [EnumStringValue("TWD", new string[] { })]
        TWD,
        [EnumStringValue("TZS", new string[] { })]
        TZS,
        [EnumStringValue("UAH", new string[] { })]
        UAH,
        [EnumStringValue("UGX", new string[] { })]
        UGX,
        /// <summary>
        /// (int)CurrencyCodes.USD is 144; code that compares or switches on the member itself is
        /// unaffected by renumbering, unlike code that stores or casts the number.
        /// </summary>
        [EnumStringValue("USD", new string[] { })]
        USD,
        [EnumStringValue("USN", new string[] { })]
        USN,
        [EnumStringValue("UYI", new string[] { })]
        UYI,
        [EnumStringValue("UYU", new string[] { })]
        UYU,
        [EnumStringValue("UYW", new string[] { })]
        UYW,
        [EnumStringValue("UZS", new string[] { })]
        UZS,
        [EnumStringValue("VED", new string[] { })]
        VED,
        [EnumStringValue("VES", new string[] { })]
        VES,
        [EnumStringValue("VND", new string[] { })]
        VND,
        [EnumStringValue("VUV", new string[] { })]
        VUV,
        [EnumStringValue("WST", new string[] { })]
        WST,
        /// <summary>
        /// The X-prefixed codes continue the same implicit numbering in alphabetical order,
        /// starting with XAF at 155.
        /// </summary>
        [EnumStringValue("XAF", new string[] { })]
        XAF,
        [EnumStringValue("XAG", new string[] { })]
        XAG,
        [EnumStringValue("XAU", new string[] { })]
        XAU,
        [EnumStringValue("XBA", new string[] { })]
        XBA,
        [EnumStringValue("XBB", new string[] { })]
        XBB,
        [EnumStringValue("XBC", new string[] { })]
        XBC,
        [EnumStringValue("XBD", new string[] { })]
        XBD,
        [EnumStringValue("XCD", new string[] { })]
        XCD,
        [EnumStringValue("XCG", new string[] { })]
        XCG,
        [EnumStringValue("XDR", new string[] { })]
        XDR,
        [EnumStringValue("XOF", new string[] { })]
        XOF,
        [EnumStringValue("XPD", new string[] { })]
        XPD,
        [EnumStringValue("XPF", new string[] { })]
        XPF,
        [EnumStringValue("XPT", new string[] { })]
        XPT,
        [EnumStringValue("XSU", new string[] { })]
        XSU,
        [EnumStringValue("XTS", new string[] { })]
        XTS,
        [EnumStringValue("XUA", new string[] { })]
        XUA,
        [EnumStringValue("XXX", new string[] { })]
        XXX,
        [EnumStringValue("YER", new string[] { })]
        YER,
        [EnumStringValue("ZAR", new string[] { })]
        ZAR,
        [EnumStringValue("ZMW", new string[] { })]
        ZMW,
        /// <summary>
        /// ZWG is last at 176; C# still accepts a cast from any int above 176 or below 0, but such
        /// a value matches no member, so Enum.IsDefined is needed to tell a real member from a
        /// stray number.
        /// </summary>
        [EnumStringValue("ZWG", new string[] { })]
        ZWG

    }
    /// <summary>
    /// Unlike the two enums above, these three members have explicit values equal to the numbers in
    /// their code strings, so (int)InvoiceDate is 5 and its code text is also "5";
    /// ((int)value).ToString() and the attribute string agree for every member. Any other number is
    /// a legal cast but names nothing, and default(DateTypeCodes) is 0, which matches no member, so
    /// an unset field of this type holds no valid date type. Reordering these members changes no
    /// values because each is fixed.
    /// </summary>
    public enum DateTypeCodes
    {
        /// <summary>
        /// ToString() gives "InvoiceDate", not "5", so emitting the name instead of the attribute
        /// string or the number would write the wrong text. Enum.Parse of "5" returns InvoiceDate,
        /// since .NET reads a numeric string as the underlying value.
        /// </summary>
        [EnumStringValue("5", new string[] { })]
        InvoiceDate = 5,
        /// <summary>
        /// Enum.Parse of "29" returns DeliveryDate, but Enum.Parse of "30" returns an unnamed value
        /// 30 without throwing, so parsed input still needs an Enum.IsDefined check.
        /// </summary>
        [EnumStringValue("29", new string[] { })]
        DeliveryDate = 29,
        /// <summary>
        /// PaymentDate is 72; changing either this number or the attribute string without the other
        /// breaks the match between value and code that the two members above also keep.
        /// </summary>
        [EnumStringValue("72", new string[] { })]
        PaymentDate = 72

    }
}
