using System;
using System.Security.Cryptography;

namespace WellaRia.License.Shared
{
    internal static class PublicKeyStore
    {
        // Decode once (avoid re-parsing per request)
        private static readonly byte[] M1_PartA = Convert.FromBase64String("myPl4cDGa5rQ1XhqvQ3K81WM1Aobr6KolgcrxLc+h9OmVBjtyaatQ5OL");
        private static readonly byte[] M1_PartB = Convert.FromBase64String("skMZ8yIk8clQ1kEeq5OCs4noXkBDoZ0OgDI5//xPd7zPPhf4vmb6LFjfl0re//uZmBWY7ooRSctqMJJy2Pogi7Lc4AsC0a9PY1jsI9FZyG+59FdWIUI=");
        private static readonly byte[] M1_Mask = new byte[] { 0x55, 0xa7, 0x13, 0x2c, 0xde, 0x01, 0x9b };
        private static readonly byte[] E1 = Convert.FromBase64String("AQAB");

        /// <summary>
        /// kid is the algorithm id from the license header. Only id 1 yields a key; every other id
        /// returns false, which LicenseValidator reports as an unsupported algorithm.
        /// </summary>
        internal static bool TryGet(byte kid, out RSAParameters pub)
        {
            switch (kid)
            {
                case 1:
                    // The modulus is rebuilt on every call, so each caller gets its own array.
                    pub = new RSAParameters
                    {
                        Modulus = RebuildMasked(M1_PartA, M1_PartB, M1_Mask),
                        Exponent = E1
                    };
                    return true;

                case 2:
                    pub = default(RSAParameters);
                    return false;

                default:
                    pub = default(RSAParameters);
                    return false;
            }
        }

        /// <summary>
        /// Joins the two parts, then XORs the result with the mask repeated cyclically. Changing
        /// any part or the mask changes the key, and every license issued for it then fails
        /// verification.
        /// </summary>
        private static byte[] RebuildMasked(byte[] a, byte[] b, byte[] mask)
        {
            byte[] joined = new byte[(a == null ? 0 : a.Length) + (b == null ? 0 : b.Length)];
            if (a != null) Buffer.BlockCopy(a, 0, joined, 0, a.Length);
            if (b != null) Buffer.BlockCopy(b, 0, joined, a.Length, b.Length);

            if (mask != null && mask.Length > 0)
            {
                for (int i = 0; i < joined.Length; i++)
                    joined[i] ^= mask[i % mask.Length];
            }

            return joined;
        }
    }
}
