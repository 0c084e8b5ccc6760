using WellaRia.License.Shared;
using System;
using System.Security.Cryptography;

namespace WellaRia.License
{
    /// <summary>
    /// Validation: header parse → public key (algoId) → signature → payload (inner version) → date check.
    /// fileVersion must match the inner payload Version.
    /// </summary>
    public class LicenseValidator
    {
        public const int GraceDays = 30;
        private readonly RSAParameters? _pubOpt;

        /// <summary>
        /// When a key is supplied, it is used for every algoId and PublicKeyStore is never
        /// consulted.
        /// </summary>
        public LicenseValidator(RSAParameters? publicParams = null)
        { _pubOpt = publicParams; }

        public LicenseValidationResult Validate(string licenseString, DateTime buildDate, DateTime currentDate)
        {
            LicenseCodec.ParseLicenseString(licenseString,
                out byte fileVersion, out byte algoId, out byte[] payload, out byte[] signature);

            RSAParameters? pub;
            if (_pubOpt != null) pub = _pubOpt;
            else if (!PublicKeyStore.TryGet(algoId, out RSAParameters ppub))
                throw new InvalidOperationException($"Unsupported algorithm id: {algoId}");
            else
                pub = ppub;

            // The signature covers fileVersion, algoId and the payload, so changing any of these
            // invalidates it; the marker and length fields are outside it.
            if (!RsaUtil.Verify(fileVersion, algoId, payload, signature, pub.Value))
                throw new InvalidOperationException("Invalid signature.");

            var info = LicenseCodec.UnpackPayload(payload);

            // Both version fields are signed, but they are compared separately here, so a
            // correctly signed license with unequal versions is still rejected.
            if (fileVersion != info.Version)
                throw new InvalidOperationException(
                    "Version mismatch between header and payload.");

            var expiry = info.ExpiryDate;

            // EndUser licenses are judged by the build date, so a build made before expiry plus
            // grace keeps passing at any later run date; all other types are judged by the current
            // date.
            var isValid = (byte)info.Type == (byte)LicenseType.EndUser
                ? IsBeforeOrWithinGrace(buildDate, expiry, GraceDays)
                : IsBeforeOrWithinGrace(currentDate, expiry, GraceDays);

            if (!isValid)
                throw new InvalidOperationException("License expired.");

            return new LicenseValidationResult
            {
                FileVersion = fileVersion,
                AlgoId = algoId,
                Info = info
            };
        }
        /// <summary>
        /// Only calendar days count. For an expiry of 1 March, 31 March is 30 days after and
        /// passes, while 1 April is 31 days after and fails.
        /// </summary>
        private static bool IsBeforeOrWithinGrace(DateTime checkDate, DateTime expiryDate, int graceDays)
        {
            DateTime dateOnlyCheckDate = checkDate.Date;
            DateTime dateOnlyExpiry = expiryDate.Date;

            int daysAfterExpiry = (dateOnlyCheckDate - dateOnlyExpiry).Days;
            return daysAfterExpiry <= graceDays;
        }


    }
}
