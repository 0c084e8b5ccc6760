namespace WellaRia.License.Shared.REST
{
    /// <summary>
    /// The three hash fields hold lowercase SHA-256 hex or are empty; none of them carries a raw
    /// identifier.
    /// </summary>
    public class LicenseRequestModel
    {
        public string MachineHash { get; set; }
        public string DomainHash { get; set; }
        public string LicenseHash { get; set; }
        public string Version { get; set; }
    }
}
