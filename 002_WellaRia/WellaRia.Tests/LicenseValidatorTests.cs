/*
 * Checks LicenseValidator against licences built by MakeLicense. A signature from the matching
 * private key is accepted and one from another key is refused. Expiry is tested at the grace-day
 * boundary and, for end-user licences, against a separate date argument. MakeLicense and _NewKey
 * are internal so the invoice tests can build a foreign-signed licence with them.
 */
using System;
using System.Security.Cryptography;
using WellaRia.License;
using Xunit;

namespace WellaRia.Tests
{
    public class LicenseValidatorTests
    {
        /// <summary>
        /// One 2048-bit pair is generated when the class is first used. _Public keeps only modulus
        /// and exponent, so the validator is given no private parts.
        /// </summary>
        private static readonly RSAParameters _Private = _NewKey();
        private static readonly RSAParameters _Public = new RSAParameters { Modulus = _Private.Modulus, Exponent = _Private.Exponent };

        internal static RSAParameters _NewKey()
        {
            using (var rsa = RSA.Create())
            {
                // Exporting with true includes the private parts, which signing needs. The
                // exported parameters stay usable after the RSA object is disposed.
                rsa.KeySize = 2048;
                return rsa.ExportParameters(true);
            }
        }

        /// <summary>A licence in the library's format, signed with the given private key.</summary>
        internal static string MakeLicense(RSAParameters signingKey, LicenseType type, DateTime expiry)
        {
            var info = new LicenseInfo { Version = 1, CustomerId = 42, Email = "test@example.org", Type = type, ExpiryDate = expiry };
            byte[] payload = LicenseCodec.PackPayload(info);
            // The signature is made over the packed payload bytes, and the same two leading values
            // go to both Sign and ComposeLicenseString.
            byte[] signature = RsaUtil.Sign(1, 1, payload, signingKey);
            return LicenseCodec.ComposeLicenseString(1, 1, payload, signature);
        }

        [Fact]
        public void ValidLicenseIsAccepted()
        {
            var expiry = DateTime.Today.AddYears(1);
            var result = new LicenseValidator(_Public).Validate(MakeLicense(_Private, LicenseType.Developer, expiry), DateTime.Today, DateTime.Today);

            Assert.Equal(42, result.Info.CustomerId);
            Assert.Equal("test@example.org", result.Info.Email);
            Assert.Equal(expiry, result.Info.ExpiryDate);
            Assert.Equal(LicenseType.Developer, result.Info.Type);
        }

        [Fact]
        public void LicenseSignedWithAnotherKeyIsRefused()
        {
            string license = MakeLicense(_NewKey(), LicenseType.Developer, DateTime.Today.AddYears(1));

            var error = Assert.Throws<InvalidOperationException>(() =>
                new LicenseValidator(_Public).Validate(license, DateTime.Today, DateTime.Today));
            Assert.Equal("Invalid signature.", error.Message);
        }

        [Fact]
        public void LicenseExpiredPastTheGraceDaysIsRefused()
        {
            var today = DateTime.Today;
            var validator = new LicenseValidator(_Public);

            // The last day of grace still passes.
            validator.Validate(MakeLicense(_Private, LicenseType.Developer, today.AddDays(-LicenseValidator.GraceDays)), today, today);
            // For any value g of GraceDays, a licence that expired g days ago passes and one that
            // expired g + 1 days ago throws.
            var error = Assert.Throws<InvalidOperationException>(() =>
                validator.Validate(MakeLicense(_Private, LicenseType.Developer, today.AddDays(-LicenseValidator.GraceDays - 1)), today, today));
            Assert.Equal("License expired.", error.Message);

            // An end-user licence is judged by the build date, not by today.
            var endUser = MakeLicense(_Private, LicenseType.EndUser, today.AddDays(-100));
            // The expiry is 100 days ago. Passing that day as the second argument succeeds, and
            // passing today there with the old day third throws. This shows the second argument is
            // the date compared for this licence type.
            validator.Validate(endUser, today.AddDays(-100), today);
            Assert.Throws<InvalidOperationException>(() => validator.Validate(endUser, today, today.AddDays(-100)));
        }
    }
}
