using System;
using System.Security.Cryptography;
using System.Text;

namespace WellaRia.License
{
    internal class HmacGenerator
    {
        // Bütün proqramlara eyni şəkildə əlavə olunur (sənin sabit secret-in)
        private const string _SharedSecret = "YOUR_HMAC_SHARED_SECRET";
        private static readonly char[] _HexLookup = "0123456789ABCDEF".ToCharArray();

        /// <summary>
        /// The result is the Base64 form of the 32-byte HMAC-SHA256, always 44 characters.
        /// </summary>
        internal static string Compute(string payload)
        {
            byte[] key = Encoding.UTF8.GetBytes(_SharedSecret);
            byte[] text = Encoding.UTF8.GetBytes(payload);

            using (HMACSHA256 hmac = new HMACSHA256(key))
            {
                byte[] hash = hmac.ComputeHash(text);
                return Convert.ToBase64String(hash);
            }
        }
        internal static string GenerateNonce()
        {
            // 16 random bytes give a 32-character uppercase hex string.
            return _CreateRandomHexString(16);
        }

        private static string _CreateRandomHexString(int length)
        {
            byte[] bytes = new byte[length];
            using (var rng = RandomNumberGenerator.Create())
            {
                rng.GetBytes(bytes);
            }

            return _ToHexString(bytes);
        }

        private static string _ToHexString(byte[] bytes)
        {
            if (bytes == null) throw new ArgumentNullException(nameof(bytes));

            char[] hex = new char[bytes.Length * 2];

            for (int i = 0; i < bytes.Length; i++)
            {
                int b = bytes[i];
                // The high nibble is written first, so 0x3C becomes "3C".
                hex[i * 2] = _HexLookup[b >> 4];       // yüksək nibble
                hex[i * 2 + 1] = _HexLookup[b & 0x0F]; // aşağı nibble
            }

            return new string(hex);
        }
    }
}
