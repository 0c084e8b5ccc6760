using System;

namespace WellaRia.License
{
    /// <summary>
    /// Lisenziya doğrulama nəticəsi.
    /// FileVersion — .lic faylının / header-dəki outer version.
    /// Info.Version — payload-un daxilində olan versiya.
    /// </summary>
    public sealed class LicenseValidationResult
    {
        /// <summary>
        /// License file format version (outer header).
        /// </summary>
        public byte FileVersion { get; set; }

        /// <summary>
        /// The header algorithm id, which selects the public key in PublicKeyStore unless the
        /// validator was built with an explicit key.
        /// </summary>
        public byte AlgoId { get; set; }
        public LicenseInfo Info { get; set; }
    }
}
