/*
 * Lists product characteristic kinds, pairing each member with a short code string held in an
 * EnumStringValue attribute. The members carry no data or behaviour of their own. Their integer
 * values come only from declaration order, while the strings come only from the attributes. Up to
 * MutuallyDefined the codes run in ascending ordinal order, from one-letter to three-letter codes.
 * A final group of uppercase word codes with underscores is appended after it. Every code string
 * appears once across the whole list.
 */
using System.Collections.Generic;

namespace WellaRia.FacturX
{
    /// <summary>
    /// No explicit values are given, so the underlying type is int and members are numbered 0, 1, 2
    /// and so on in the order written. Inserting, removing or reordering a member therefore
    /// renumbers every member after it, which matters wherever the numeric value is stored or
    /// compared. There is no Flags attribute, so OR-ing values just yields another ordinary member:
    /// NetWeight (1) | GoodsItemGrossWeight (2) gives 3, which is TotalNetWeight. Enum.ToString and
    /// Enum.Parse work with the member names, not the attribute strings.
    /// </summary>
    public enum ApplicableProductCharacteristicTypeCodes
    {
        /// <summary>
        /// As the first member this has value 0, so the result of
        /// default(ApplicableProductCharacteristicTypeCodes) reads as ConsolidatedWeight with code
        /// "A" rather than as a missing characteristic. So does an uninitialised field of this
        /// type, or the out value Enum.TryParse leaves on failure.
        /// </summary>
        [EnumStringValue("A")]
        ConsolidatedWeight,

        /// <summary>
        /// Value and code are independent: NetWeight is 1 but its code is "AAA". A member's code
        /// can only be found from its attribute, never computed from the number.
        /// </summary>
        [EnumStringValue("AAA")]
        NetWeight,

        [EnumStringValue("AAB")]
        GoodsItemGrossWeight,

        [EnumStringValue("AAC")]
        TotalNetWeight,

        [EnumStringValue("AAD")]
        ConsignmentGrossWeight,

        [EnumStringValue("AAF")]
        NetNetWeight,

        [EnumStringValue("AAG")]
        SternThrust,

        [EnumStringValue("AAH")]
        BowThrust,

        [EnumStringValue("AAI")]
        HydrateContentOfAnAlcoholicProductAtBottling,

        /// <summary>
        /// The enum carries no unit or value type. Counts such as this one, weights, temperatures
        /// and the text-like entries near the end are all plain members distinguished only by their
        /// code.
        /// </summary>
        [EnumStringValue("AAJ")]
        NumberOfUnitsPerPallet,

        [EnumStringValue("AAK")]
        FatContent,

        [EnumStringValue("AAM")]
        TransportMeansGrossWeight,

        [EnumStringValue("AAN")]
        NetTonnageOfTheVessel,

        [EnumStringValue("AAO")]
        Humidity,

        [EnumStringValue("AAP")]
        Voltage,

        [EnumStringValue("AAQ")]
        PowerConsumption,

        [EnumStringValue("AAR")]
        HeatDissipation,

        [EnumStringValue("AAS")]
        AirFlow,

        [EnumStringValue("AAT")]
        ShockImpact,

        [EnumStringValue("AAU")]
        OperativeTemperature,

        [EnumStringValue("AAV")]
        NonOperativeTemperature,

        [EnumStringValue("AAW")]
        GrossVolume,

        [EnumStringValue("AAX")]
        NetVolume,

        [EnumStringValue("AAY")]
        WaterContent,

        [EnumStringValue("AAZ")]
        TensileStress,

        [EnumStringValue("ABA")]
        Fibrosity,

        [EnumStringValue("ABB")]
        GaugeLength,

        [EnumStringValue("ABC")]
        Radius,

        [EnumStringValue("ABD")]
        Straightness,

        [EnumStringValue("ABE")]
        Strain,

        [EnumStringValue("ABF")]
        ItemWidthWhenUnrolled,

        [EnumStringValue("ABG")]
        ItemLengthWhenUnrolled,

        [EnumStringValue("ABH")]
        ItemAreaWhenUnrolled,

        [EnumStringValue("ABI")]
        OriginalWort,

        [EnumStringValue("ABJ")]
        Volume,

        [EnumStringValue("ABK")]
        Angle,

        [EnumStringValue("ABL")]
        PegHoleHorizontalDistanceFromPackageLeftmostEdge,

        [EnumStringValue("ABM")]
        PegHoleVerticalDistanceFromPackageTop,

        /// <summary>
        /// Several names describe related quantities under separate codes, such as NumberOfLayers
        /// with "BRQ" further down. Each code is a distinct member, and none is an alias of
        /// another.
        /// </summary>
        [EnumStringValue("ABN")]
        NumberOfLayersPerPallet,

        [EnumStringValue("ABO")]
        ProductStrengthChemical,

        [EnumStringValue("ABP")]
        ProductStrengthBasisChemical,

        /// <summary>
        /// The code sequence skips letters here (from "ABP" to "ABS"), but the numeric values do
        /// not: ProductStrengthBasisChemical and ItemWeight are consecutive integers.
        /// </summary>
        [EnumStringValue("ABS")]
        ItemWeight,

        [EnumStringValue("ABT")]
        PayloadWeightMaximum,

        [EnumStringValue("ABX")]
        WeightOfConveyance,

        [EnumStringValue("ABY")]
        ConveyanceSummerDeadWeight,

        [EnumStringValue("ABZ")]
        ContainerizedCargoOnVesselsWeight,

        [EnumStringValue("ACA")]
        NonContainerizedCargoOnVesselsWeight,

        [EnumStringValue("ACE")]
        AscertainedWeight,

        [EnumStringValue("ACG")]
        ChargeableWeight,

        [EnumStringValue("ACN")]
        EstimatedGrossWeight,

        [EnumStringValue("ACP")]
        EstimatedVolume,

        [EnumStringValue("ACS")]
        VesselOverallLength,

        [EnumStringValue("ACV")]
        LoadingMeters,

        [EnumStringValue("ACW")]
        NumberOfAxles,

        [EnumStringValue("ACX")]
        Payload,

        [EnumStringValue("ADR")]
        StartPositionInTheLength,

        [EnumStringValue("ADS")]
        EndPositionInTheLength,

        [EnumStringValue("ADT")]
        StartPositionInTheWidth,

        [EnumStringValue("ADU")]
        EndPositionInTheWidth,

        [EnumStringValue("ADV")]
        StartPositionInTheThickness,

        [EnumStringValue("ADW")]
        EndPositionInTheThickness,

        [EnumStringValue("ADX")]
        TransportContainerActualFillingWeight,

        [EnumStringValue("ADY")]
        TransportContainerMaximumCapacity,

        [EnumStringValue("ADZ")]
        DeclaredNetWeight,

        [EnumStringValue("AEA")]
        LoadingHeight,

        [EnumStringValue("AEB")]
        StackingHeight,

        [EnumStringValue("AEC")]
        CalculatedWeight,

        [EnumStringValue("AED")]
        Ferrite,

        [EnumStringValue("AEE")]
        Impurity,

        [EnumStringValue("AEF")]
        GrainSize,

        [EnumStringValue("AEG")]
        Lanthanides,

        [EnumStringValue("AEH")]
        Elasticity,

        [EnumStringValue("AEI")]
        DrainedWeight,

        [EnumStringValue("AEJ")]
        Gallium,

        [EnumStringValue("AEK")]
        Strontium,

        [EnumStringValue("AEL")]
        Area,

        [EnumStringValue("AEM")]
        EquipmentStorageLimitation,

        [EnumStringValue("AEN")]
        RadioactiveIndexOfTransport,

        [EnumStringValue("AEO")]
        Radioactivity,

        [EnumStringValue("AEP")]
        AverageGrossWeight,

        [EnumStringValue("AEQ")]
        ForwardDraft,

        [EnumStringValue("AER")]
        AfterDraft,

        [EnumStringValue("AES")]
        Acidity,

        [EnumStringValue("AET")]
        TransportEquipmentGrossWeight,

        [EnumStringValue("AEU")]
        TotalTransportEquipmentGrossWeight,

        [EnumStringValue("AEV")]
        AcidityOfJuice,

        [EnumStringValue("AEW")]
        Penetrometry,

        [EnumStringValue("AEX")]
        Durofel,

        [EnumStringValue("AEY")]
        JuiceWeightPer100Grams,

        [EnumStringValue("AEZ")]
        FruitSkinColour,

        /// <summary>
        /// Codes are ordered by ordinal character comparison, not by length. "AF" sorts after "AEZ"
        /// because its second character F is greater than E, and before "AFA" because it is a
        /// prefix of it.
        /// </summary>
        [EnumStringValue("AF")]
        AngleOfBend,

        [EnumStringValue("AFA")]
        FixedIncrementalMeasurement,

        [EnumStringValue("AFB")]
        DurofelD10,

        [EnumStringValue("AFC")]
        DurofelD25,

        [EnumStringValue("AFD")]
        DurofelD50,

        [EnumStringValue("AFE")]
        MaximumStackingWeight,

        [EnumStringValue("AFF")]
        GrossMeasureCube,

        [EnumStringValue("AFG")]
        PercentageFatContentInDryMatter,

        [EnumStringValue("AFH")]
        SaccharometricContent,

        [EnumStringValue("AFI")]
        HydrateContentOfAnAlcoholicProductAfterBottling,

        [EnumStringValue("AFJ")]
        AnhydrousContent,

        [EnumStringValue("AFK")]
        CertifiedWeight,

        [EnumStringValue("AFL")]
        Freeboard,

        [EnumStringValue("AFM")]
        MaximumVesselDraught,

        [EnumStringValue("AFN")]
        NetExplosiveWeight,

        [EnumStringValue("AFO")]
        RadioactiveCriticalitySafetyIndex,

        [EnumStringValue("AFP")]
        WasteCurrentlyOnBoard,

        [EnumStringValue("AFQ")]
        WasteToBeDeliveredAtWasteReceptionFacility,

        [EnumStringValue("AFR")]
        WasteToBeGeneratedUntilNextPortOfCallEstimated,

        [EnumStringValue("AFS")]
        WasteRemainingOnBoardAtDeparture,

        [EnumStringValue("AFT")]
        ColourDepth,

        [EnumStringValue("AFU")]
        ColourDepthMaximum,

        [EnumStringValue("AFV")]
        ImageResolution,

        [EnumStringValue("AFW")]
        DeviceResolutionMaximum,

        [EnumStringValue("AFX")]
        AcousticAbsorptionCoefficient,

        /// <summary>
        /// A one-letter code such as "B" comes before every longer code starting with the same
        /// letter, which is why BilledWeight follows the last "A" code, "AFX", and opens the B
        /// block.
        /// </summary>
        [EnumStringValue("B")]
        BilledWeight,

        [EnumStringValue("BL")]
        BreakingLoad,

        [EnumStringValue("BMY")]
        Platinum,

        [EnumStringValue("BMZ")]
        Silver,

        /// <summary>
        /// The member name List does not clash with the List&lt;T&gt; type brought in by the using
        /// directive. Enum members are only reached through the enum type name, as in
        /// ApplicableProductCharacteristicTypeCodes.List.
        /// </summary>
        [EnumStringValue("BNA")]
        List,

        [EnumStringValue("BNB")]
        Trim,

        [EnumStringValue("BNC")]
        FreeWater,

        [EnumStringValue("BND")]
        Bands,

        [EnumStringValue("BNE")]
        ApiAmericanPetroleumInstituteGravity,

        [EnumStringValue("BNF")]
        PetroleumGrossObservedVolume,

        [EnumStringValue("BNG")]
        PetroleumGrossStandardVolume,

        [EnumStringValue("BNH")]
        VolumeVariance,

        [EnumStringValue("BNI")]
        PetroleumNetStandardVolume,

        [EnumStringValue("BNJ")]
        MaterialOnBoardQuantityAfterDischarge,

        [EnumStringValue("BNK")]
        PetroleumTotalCalculatedVolume,

        [EnumStringValue("BNL")]
        PetroleumTotalObservedVolume,

        [EnumStringValue("BNM")]
        InnageGaugeDistance,

        [EnumStringValue("BNN")]
        PetroleumNetStandardWeight,

        [EnumStringValue("BNO")]
        SedimentAndWaterInPetroleum,

        [EnumStringValue("BNP")]
        ObservedReferenceHeightTank,

        [EnumStringValue("BNQ")]
        ReferenceHeightTank,

        [EnumStringValue("BNR")]
        UllageGaugeDistance,

        [EnumStringValue("BNS")]
        TrimCorrection,

        [EnumStringValue("BNT")]
        BowToBridgeDistance,

        [EnumStringValue("BNU")]
        PegHoleNumber,

        [EnumStringValue("BNV")]
        NumberOfInnerPacks,

        [EnumStringValue("BNW")]
        NumberOfNextLevelTradeItemsWithinInnerPack,

        [EnumStringValue("BNX")]
        NumberOfTradeItemsPerPalletLayer,

        [EnumStringValue("BNY")]
        PackedItemsLayerHeight,

        [EnumStringValue("BNZ")]
        PackingMaterialWeightSkinTightCovering,

        [EnumStringValue("BR")]
        Brightness,

        [EnumStringValue("BRA")]
        Brakes,

        [EnumStringValue("BRB")]
        ComponentsLabelledForRecyclingPercentage,

        [EnumStringValue("BRC")]
        RenewablePlasticComponentsPercentageByNetWeight,

        [EnumStringValue("BRD")]
        ClampPressureRequired,

        [EnumStringValue("BRE")]
        Break,

        [EnumStringValue("BRF")]
        AscertainedVolume,

        [EnumStringValue("BRG")]
        UnitWeight,

        [EnumStringValue("BRH")]
        TotalVolume,

        [EnumStringValue("BRI")]
        UnitVolume,

        [EnumStringValue("BRJ")]
        VerticalCenterOfGravity,

        [EnumStringValue("BRK")]
        MaximumAllowableTransportStackingWeight,

        [EnumStringValue("BRL")]
        CarbonDioxide,

        [EnumStringValue("BRM")]
        NumberOfBaseUnitsPerPallet,

        [EnumStringValue("BRN")]
        ColonyFormingUnit,

        [EnumStringValue("BRO")]
        DilutedLiquidVolume,

        [EnumStringValue("BRP")]
        EnergyEfficiency,

        [EnumStringValue("BRQ")]
        NumberOfLayers,

        [EnumStringValue("BRR")]
        MaximumDemand,

        [EnumStringValue("BRS")]
        NumberOfPalletPlaces,

        [EnumStringValue("BRT")]
        PackageNetMeasurementCubed,

        [EnumStringValue("BRU")]
        PowerFactor,

        [EnumStringValue("BRV")]
        StackingFactorExcludingBottomItem,

        [EnumStringValue("BS")]
        BreakingStrength,

        [EnumStringValue("BSW")]
        BreakingStrengthWet,

        [EnumStringValue("BSX")]
        StepSize,

        [EnumStringValue("BSY")]
        NumberOfUnitsPerPackage,

        [EnumStringValue("BSZ")]
        NumberOfUnitsPerLayer,

        [EnumStringValue("BTA")]
        WeightPerRunningMetre,

        [EnumStringValue("BTB")]
        WeightPerSquareMetre,

        [EnumStringValue("BTC")]
        AcidityOfMeat,

        [EnumStringValue("BTD")]
        SlaughteringWeight,

        [EnumStringValue("BTE")]
        StackingFactorIncludingBottomItem,

        [EnumStringValue("BTF")]
        NumberOfUnitsInTheWidthOfALayer,

        [EnumStringValue("BTG")]
        NumberOfUnitsInTheDepthOfALayer,

        [EnumStringValue("BTH")]
        NestablePercentage,

        [EnumStringValue("BTI")]
        GrossWeightIncludingCarriersEquipment,

        [EnumStringValue("BTJ")]
        SugarContent,

        [EnumStringValue("BTK")]
        SelfAcceleratingPolymerizationTemperatureSapt,

        [EnumStringValue("BTL")]
        SelfAcceleratingDecompositionTemperatureSadt,

        [EnumStringValue("BTM")]
        ControlTemperature,

        [EnumStringValue("BW")]
        BasisWeight,

        [EnumStringValue("CHN")]
        Change,

        [EnumStringValue("CHO")]
        EmergencyTemperature,

        [EnumStringValue("CM")]
        Colour,

        [EnumStringValue("CT")]
        ContentsOfPackage,

        [EnumStringValue("CV")]
        CommercialWeight,

        [EnumStringValue("CZ")]
        CoreLength,

        /// <summary>
        /// The single letters A, B, D, E, F, L, M, N and T each belong to exactly one member, and
        /// each is also the first letter of longer codes such as "DI" or "BL". Matching must
        /// therefore compare the whole string, not a leading letter.
        /// </summary>
        [EnumStringValue("D")]
        DestinationWeightAgreement,

        [EnumStringValue("DI")]
        Diameter,

        [EnumStringValue("DL")]
        DeltaValueL,

        [EnumStringValue("DN")]
        Density,

        [EnumStringValue("DP")]
        Depth,

        [EnumStringValue("DR")]
        Denier,

        [EnumStringValue("DS")]
        DistanceBetweenPoints,

        [EnumStringValue("DW")]
        WidthBoxcarDoor,

        [EnumStringValue("E")]
        EstimatedNewWeight,

        [EnumStringValue("EA")]
        Elongation,

        [EnumStringValue("F")]
        DeficitWeight,

        [EnumStringValue("FI")]
        FilamentCount,

        [EnumStringValue("FL")]
        LongitudinalFlatness,

        [EnumStringValue("FN")]
        Flatness,

        [EnumStringValue("FV")]
        TransverseFlatness,

        [EnumStringValue("GG")]
        Gauge,

        [EnumStringValue("GW")]
        GrossWeightMaximum,

        [EnumStringValue("HF")]
        Hardness,

        [EnumStringValue("HM")]
        HeightMaximum,

        [EnumStringValue("HT")]
        HeightDimension,

        [EnumStringValue("IB")]
        ImpactEnergy,

        [EnumStringValue("ID")]
        InsideDiameter,

        [EnumStringValue("L")]
        LegalWeight,

        [EnumStringValue("LM")]
        LengthMaximum,

        [EnumStringValue("LN")]
        Length,

        [EnumStringValue("LND")]
        LostEnd,

        [EnumStringValue("M")]
        MinimumWeight,

        [EnumStringValue("MO")]
        Moisture,

        [EnumStringValue("MW")]
        MaximumWeight,

        [EnumStringValue("N")]
        ActualNetWeight,

        [EnumStringValue("OD")]
        OutsideDiameter,

        [EnumStringValue("PRS")]
        PreStretch,

        [EnumStringValue("PTN")]
        PerTonne,

        [EnumStringValue("RA")]
        RelativeHumidity,

        [EnumStringValue("RF")]
        Resistivity,

        [EnumStringValue("RJ")]
        RockwellC,

        [EnumStringValue("RMW")]
        ReamWeight,

        [EnumStringValue("RP")]
        ReductionOfArea,

        [EnumStringValue("RUN")]
        RunProcess,

        [EnumStringValue("RY")]
        Ratio,

        [EnumStringValue("SQ")]
        ShippedQuantity,

        [EnumStringValue("T")]
        TareWeight,

        [EnumStringValue("TC")]
        Temperature,

        [EnumStringValue("TH")]
        Thickness,

        [EnumStringValue("TN")]
        TimePeriod,

        [EnumStringValue("TT")]
        Time,

        /// <summary>
        /// Three-letter codes mix freely with two-letter ones in the later blocks. "VGM" sorts
        /// before "VH" because G is less than H at the second character, whatever the lengths.
        /// </summary>
        [EnumStringValue("VGM")]
        TransportEquipmentVerifiedGrossMassWeight,

        [EnumStringValue("VH")]
        HeightVanDoor,

        [EnumStringValue("VW")]
        WidthVanDoor,

        [EnumStringValue("WA")]
        WeightPerUnitOfArea,

        [EnumStringValue("WD")]
        WidthDimension,

        [EnumStringValue("WM")]
        WidthMaximum,

        [EnumStringValue("WU")]
        WeightPerUnitOfLength,

        [EnumStringValue("XH")]
        SideHeightFlatBedWithRemovableSides,

        [EnumStringValue("XQ")]
        Squareness,

        [EnumStringValue("XZ")]
        SpoolSize,

        [EnumStringValue("YS")]
        YieldStress,

        [EnumStringValue("ZAL")]
        Aluminium,

        [EnumStringValue("ZAS")]
        Arsenic,

        [EnumStringValue("ZB")]
        Boron,

        [EnumStringValue("ZBI")]
        Bismuth,

        [EnumStringValue("ZC")]
        Carbon,

        [EnumStringValue("ZCA")]
        Calcium,

        [EnumStringValue("ZCB")]
        Columbium,

        [EnumStringValue("ZCE")]
        Cerium,

        [EnumStringValue("ZCL")]
        Chlorine,

        [EnumStringValue("ZCO")]
        Cobalt,

        [EnumStringValue("ZCR")]
        Chromium,

        [EnumStringValue("ZCU")]
        Copper,

        [EnumStringValue("ZFE")]
        Iron,

        [EnumStringValue("ZFS")]
        IronPlusSilicon,

        [EnumStringValue("ZGE")]
        Germanium,

        [EnumStringValue("ZH")]
        Hydrogen,

        [EnumStringValue("ZK")]
        Potassium,

        [EnumStringValue("ZMG")]
        Magnesium,

        [EnumStringValue("ZMN")]
        Manganese,

        [EnumStringValue("ZMO")]
        Molybdenum,

        [EnumStringValue("ZN")]
        Nitrogen,

        [EnumStringValue("ZNA")]
        Sodium,

        [EnumStringValue("ZNB")]
        Niobium,

        [EnumStringValue("ZNI")]
        Nickel,

        [EnumStringValue("ZO")]
        Oxygen,

        [EnumStringValue("ZP")]
        Phosphorus,

        [EnumStringValue("ZPB")]
        Lead,

        [EnumStringValue("ZS")]
        Sulphur,

        [EnumStringValue("ZSB")]
        Antimony,

        [EnumStringValue("ZSE")]
        Selenium,

        [EnumStringValue("ZSI")]
        Silicon,

        [EnumStringValue("ZSL")]
        SiliciumOxyd,

        [EnumStringValue("ZSN")]
        Tin,

        [EnumStringValue("ZTA")]
        Tantalium,

        [EnumStringValue("ZTE")]
        Tellurium,

        [EnumStringValue("ZTI")]
        Titanium,

        [EnumStringValue("ZV")]
        Vanadium,

        [EnumStringValue("ZW")]
        Tungsten,

        [EnumStringValue("ZWA")]
        WasteContent,

        [EnumStringValue("ZZN")]
        Zinc,

        [EnumStringValue("ZZR")]
        Zirconium,

        /// <summary>
        /// MutuallyDefined with "ZZZ" closes the run of ascending codes. From the first member to
        /// here the codes are in strict ordinal order, so any lookup that relies on sorted order
        /// holds only over this stretch of the list.
        /// </summary>
        [EnumStringValue("ZZZ")]
        MutuallyDefined,

        /// <summary>
        /// From here on the codes are uppercase words joined by underscores. They are sorted among
        /// themselves but come after "ZZZ" although "BEST_BEFORE_DATE" sorts before it, so the enum
        /// as a whole is not in code order. Any member inserted above this group renumbers every
        /// member in it.
        /// </summary>
        [EnumStringValue("BEST_BEFORE_DATE")]
        BestBeforeDate,

        /// <summary>
        /// Name and code are spelled differently here (Colour in the name, COLOR in the code), so
        /// Enum.Parse, which matches member names, will not accept the code string "COLOR_TEXT".
        /// </summary>
        [EnumStringValue("COLOR_TEXT")]
        ColourAsText,

        [EnumStringValue("COMMISSION")]
        CommissionIndicator,

        /// <summary>
        /// DEPOSIT_SYSTEM and DEPOSIT_TYPE share a prefix, as do the PACKAGING_, SIZE_ and WASTE_
        /// pairs below. A prefix or StartsWith test would confuse one with the other, so only a
        /// whole-string comparison tells them apart.
        /// </summary>
        [EnumStringValue("DEPOSIT_SYSTEM")]
        DepositSystem,

        [EnumStringValue("DEPOSIT_TYPE")]
        DepositType,

        [EnumStringValue("ENERGY_CLASS")]
        EnergyEfficiencyClass,

        [EnumStringValue("EXPIRATION_DATE")]
        ExpirationDate,

        [EnumStringValue("FEE")]
        FeeIndicator,

        [EnumStringValue("KIND_OF_ARTICLE")]
        TypeOfArticle,

        [EnumStringValue("MATERIAL")]
        MaterialOfTheProduct,

        [EnumStringValue("METER_LOCATION")]
        MeteringPointDesignationEGForElectricityOrGas,

        [EnumStringValue("METER_NUMBER")]
        MeterNumberEGForElectricityOrGas,

        [EnumStringValue("ORGANIC_CONTROL_BODY")]
        OrganicControlBodyNumber,

        [EnumStringValue("PACKAGING_MATERIAL")]
        PackagingMaterial,

        [EnumStringValue("PACKAGING_TYPE")]
        TypeOfPackagingCode,

        [EnumStringValue("PROMOTIONAL_VARIANT")]
        NumberOfTheActionVariant,

        [EnumStringValue("SEAL_NUMBER")]
        SealNumber,

        [EnumStringValue("SIZE_CODE")]
        SizeCode,

        [EnumStringValue("SIZE_TEXT")]
        SizeDesignation,

        [EnumStringValue("TRADING_UNIT")]
        TypeOfTradingUnit,

        [EnumStringValue("WASTE_CODE")]
        WasteCodeEwc,

        [EnumStringValue("WASTE_FRACTION")]
        WasteFraction,

        /// <summary>
        /// WeeeRegistrationNumber is the last member and has the highest value. Appending new
        /// members after it is the only kind of addition that leaves every existing numeric value
        /// unchanged. C# allows the trailing comma, so a member can be appended without editing
        /// this line.
        /// </summary>
        [EnumStringValue("WEEE_NUMBER")]
        WeeeRegistrationNumber,
    }

}
