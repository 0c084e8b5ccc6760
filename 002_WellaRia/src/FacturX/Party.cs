using System.Collections.Generic;

namespace WellaRia.FacturX
{
    /// <summary>
    /// A party of the invoice (seller, buyer, ship-to) with its postal address. The address is
    /// written only when one of its parts is set; Country is left empty until it is given.
    /// </summary>
    public class Party
    {
        public string? Name { get; set; }
        public string? Street { get; set; }
        public string? Postcode { get; set; }
        public string? City { get; set; }
        public CountryCodes? Country { get; set; }

        internal string? ID { get; set; }
        internal string? GlobalID { get; set; }
        internal string? GlobalIDSchemeID { get; set; }
        internal string? LegalOrganizationID { get; set; }
        internal string? AddressLineTwo { get; set; }
        internal string? AddressLineThree { get; set; }
        internal string? CountrySubdivision { get; set; }
        internal string? ElectronicAddress { get; set; }
        internal ElectronicAddressSchemeIdentifiers ElectronicAddressScheme { get; set; }
        internal List<TaxRegistration> TaxRegistrations { get; } = new List<TaxRegistration>();
        internal Contact? Contact { get; set; }

        internal bool HasAddress =>
            !string.IsNullOrEmpty(Postcode) || !string.IsNullOrEmpty(Street) || !string.IsNullOrEmpty(AddressLineTwo) ||
            !string.IsNullOrEmpty(AddressLineThree) || !string.IsNullOrEmpty(City) || Country.HasValue ||
            !string.IsNullOrEmpty(CountrySubdivision);
    }
}
