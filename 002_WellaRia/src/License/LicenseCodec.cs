using System;
using System.IO;
using System.Text;

namespace WellaRia.License
{
    /// <summary>
    /// Payload codec with versioned payload format (5 bits inside payload).
    /// The license string prefix carries the fileVersion.
    /// </summary>
    internal static class LicenseCodec
    {
        // License string static prefix
        private const byte Marker = 0xA1;

        // Date unit = 1 GÜN
        internal static readonly DateTime BaseDate = new DateTime(2025, 7, 1);

        /// <summary>
        /// The 6-byte big-endian header holds version(5) | days(15) | customerId(11) | type(3) |
        /// emailLen(8), which is 42 bits, so the top 6 bits are always zero. The UTF-8 email bytes
        /// follow the header.
        /// </summary>
        public static byte[] PackPayload(LicenseInfo info)
        {
            if (info == null) throw new ArgumentNullException(nameof(info));

            // 5-bit:  version (0–31)
            if (info.Version > 31) throw new ArgumentOutOfRangeException(nameof(info.Version));

            // 11-bit: customerId
            if (info.CustomerId < 1 || info.CustomerId > 2000)
                throw new ArgumentOutOfRangeException(nameof(info.CustomerId));

            // 15-bit: days
            int days = (int)(info.ExpiryDate.Date - BaseDate.Date).TotalDays;
            // An expiry before BaseDate is clamped to 0, so it decodes as BaseDate itself.
            if (days < 0) days = 0;
            // 32767 is the largest value that fits in 15 bits, which is roughly 89 years after
            // BaseDate.
            if (days > 32767) throw new ArgumentOutOfRangeException(nameof(info.ExpiryDate));

            var emailUtf8 = Encoding.UTF8.GetBytes(info.Email ?? string.Empty);
            if (emailUtf8.Length > 255)
                throw new ArgumentException("Email too long (max 255 UTF-8 bytes).", nameof(info.Email));

            ulong bits = 0;
            bits |= (ulong)(info.Version & 0x1F);
            bits = (bits << 15) | (ulong)(days & 0x7FFF);
            bits = (bits << 11) | (ulong)(info.CustomerId & 0x7FF);
            // The type is masked to 3 bits, so only LicenseType values 0 to 7 survive a round
            // trip.
            bits = (bits << 3) | (ulong)((byte)info.Type & 0x7);
            bits = (bits << 8) | (ulong)(emailUtf8.Length & 0xFF);

            byte[] header = new byte[6];
            // The lowest byte goes last, making the header big-endian; UnpackPayload reads it back
            // in the same order.
            for (int i = 5; i >= 0; i--) { header[i] = (byte)(bits & 0xFF); bits >>= 8; }

            using (var ms = new MemoryStream())
            {
                ms.Write(header, 0, header.Length);
                ms.Write(emailUtf8, 0, emailUtf8.Length);
                return ms.ToArray();
            }
        }

        public static LicenseInfo UnpackPayload(byte[] payload)
        {
            if (payload == null || payload.Length < 6) throw new InvalidDataException("Payload too short.");

            // --- 48-bit: version(5) | days(15) | customerId(11) | type(3) | emailLen(8) ---
            ulong bits = 0;
            for (int i = 0; i < 6; i++) bits = (bits << 8) | payload[i];

            // Fields are taken from the low end, in the reverse of the order PackPayload shifted
            // them in.
            int emailLen = (int)(bits & 0xFF); bits >>= 8;
            var type = (LicenseType)(bits & 0x7); bits >>= 3;
            int customerId = (int)(bits & 0x7FF); bits >>= 11;
            int days = (int)(bits & 0x7FFF); bits >>= 15;
            byte version = (byte)(bits & 0x1F);

            // The length must match exactly, so trailing bytes after the email are rejected.
            if (payload.Length != 6 + emailLen) throw new InvalidDataException("Email length mismatch.");

            // --- Email köçürülür ---
            string email = Encoding.UTF8.GetString(payload, 6, emailLen);

            return new LicenseInfo
            {
                // 🟩 Version payload-un DAXİLİNDƏKİ 5 bit-dir
                Version = version,

                // 🟩 File version burada deyil. LicenseValidationResult-da olacaq
                ExpiryDate = BaseDate.Date.AddDays(days),
                CustomerId = customerId,
                Email = email,
                Type = type
            };
        }

        /// <summary>
        /// license := [0xA1][fileVersion][algoId][payloadLen][payload][sigLen][signature], Base64 URL-safe, no padding.
        /// </summary>
        public static string ComposeLicenseString(byte fileVersion, byte algoId, byte[] payload, byte[] signature)
        {
            using (var ms = new MemoryStream())
            using (var bw = new BinaryWriter(ms, Encoding.UTF8, true))
            {
                bw.Write(Marker);
                bw.Write(fileVersion);
                bw.Write(algoId);
                // BinaryWriter writes these ushort lengths little-endian, which ParseLicenseString
                // reads back with ReadUInt16.
                bw.Write((ushort)payload.Length);
                bw.Write(payload);
                bw.Write((ushort)signature.Length);
                bw.Write(signature);
                byte[] all = ms.ToArray();
                return ToBase64UrlNoPad(all);
            }
        }

        public static void ParseLicenseString(string licenseUrlB64, out byte fileVersion, out byte algoId, out byte[] payload, out byte[] signature)
        {
            byte[] all = FromBase64UrlNoPad(licenseUrlB64);
            using (var br = new BinaryReader(new MemoryStream(all), Encoding.UTF8, false))
            {
                byte marker = br.ReadByte();
                if (marker != Marker) throw new InvalidDataException("Invalid license marker.");

                fileVersion = br.ReadByte();
                algoId = br.ReadByte();

                int len1 = br.ReadUInt16();
                payload = br.ReadBytes(len1);

                int len2 = br.ReadUInt16();
                signature = br.ReadBytes(len2);

                // ReadBytes returns fewer bytes at the end of the stream, and this check is what
                // turns a truncated signature into an error.
                if (signature.Length != len2) throw new InvalidDataException("Invalid signature size.");
            }
        }

        private static string ToBase64UrlNoPad(byte[] bytes)
        {
            string s = Convert.ToBase64String(bytes).TrimEnd('=');
            return s.Replace('+', '-').Replace('/', '_');
        }

        private static byte[] FromBase64UrlNoPad(string s)
        {
            s = s.Replace('-', '+').Replace('_', '/');
            // Padding is restored from the length; a length of 1 modulo 4 is not valid Base64, and
            // FromBase64String throws FormatException.
            switch (s.Length % 4) { case 2: s += "=="; break; case 3: s += "="; break; }
            return Convert.FromBase64String(s);
        }
    }
}
