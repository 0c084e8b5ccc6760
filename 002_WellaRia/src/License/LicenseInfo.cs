using System;

namespace WellaRia.License
{
    /// <summary>
    /// Payload-da saxlanılan məlumatlar.
    /// Version = payload-un özündəki versiya (header-dəki fileVersion-dan fərqlidir).
    /// </summary>
    public class LicenseInfo
    {
        /// <summary>
        /// Payload-un daxilinddəki 5-bit versiya (0–31).
        /// License faylının özündəki outer version-dan fərqlidir.
        /// </summary>
        public byte Version { get; set; }

        /// <summary>Lisenziya bitmə tarixi</summary>
        public DateTime ExpiryDate { get; set; }

        /// <summary>Customer ID (1–2000)</summary>
        public int CustomerId { get; set; }

        /// <summary>Email ünvanı</summary>
        public string Email { get; set; }

        /// <summary>Lisenziya növü</summary>
        public LicenseType Type { get; set; }
    }
}
