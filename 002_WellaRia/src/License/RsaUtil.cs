using System;
using System.Security.Cryptography;

namespace WellaRia.License
{
    internal static class RsaUtil
    {
        /// <summary>
        /// PKCS#1 v1.5 over SHA-256 of [fileVersion][algoId][payload]; Sign and Verify must build
        /// exactly the same byte layout.
        /// </summary>
        public static byte[] Sign(byte fileVersion, byte algoId, byte[] payload, RSAParameters priv)
        {
            using var rsa = RSA.Create();
            rsa.ImportParameters(priv);
            var data = Concat(fileVersion, algoId, payload);
            return rsa.SignData(data, HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1);
        }

        public static bool Verify(byte fileVersion, byte algoId, byte[] payload, byte[] sig, RSAParameters pub)
        {
            using var rsa = RSA.Create();
            rsa.ImportParameters(pub);
            var data = Concat(fileVersion, algoId, payload);
            return rsa.VerifyData(data, sig, HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1);
        }

        private static byte[] Concat(byte v, byte a, byte[] p)
        {
            byte[] data = new byte[2 + p.Length];
            data[0] = v; data[1] = a;
            Buffer.BlockCopy(p, 0, data, 2, p.Length);
            return data;
        }
    }
}
