using System;
using System.Linq;
using System.Net.NetworkInformation;

namespace WellaRia.License.Shared.REST
{
    public static class LicenseRequestFactory
    {
        /// <summary>
        /// Both hashes are computed once per process, and a failure leaves them as empty strings.
        /// </summary>
        private static readonly string _CachedMachineHash = _SafeBuild(_BuildMachineHash);
        private static readonly string _CachedDomainHash = _SafeBuild(_BuildDomainHash);

        public static LicenseRequestModel Create(string? licenseKey, string version)
        {
            return new LicenseRequestModel
            {
                MachineHash = _CachedMachineHash,
                DomainHash = _CachedDomainHash,
                LicenseHash = !string.IsNullOrWhiteSpace(licenseKey)
                    ? ShaUtil.Sha256Hex(licenseKey)
                    : string.Empty,
                Version = version
            };
        }

        private static string _SafeBuild(Func<string?> builder)
        {
            try
            {
                return builder() ?? string.Empty;
            }
            catch
            {
                return string.Empty;
            }
        }

        /// <summary>
        /// The machine name is trimmed and lowercased first, so names that differ only in case give
        /// the same hash.
        /// </summary>
        private static string _BuildMachineHash()
        {
            var machine = _SafeLower(Environment.MachineName);
            return ShaUtil.Sha256Hex(machine);
        }

        /// <summary>
        /// The "dom:", "dns:" and "env:" prefixes keep the hashes of the same name from different
        /// sources distinct. The sources are tried in this order, and the first non-blank one wins.
        /// </summary>
        private static string _BuildDomainHash()
        {
            // 1) Domain/workgroup env (daha səmərəli və sabit kimi təqdim edilə bilər)
            var domainNameFromEnv = _NullIfSame(
                _SafeLower(Environment.UserDomainName),
                _SafeLower(Environment.MachineName)
            );

            // A domain name equal to the machine name, as with a local account, is skipped.
            if (!string.IsNullOrWhiteSpace(domainNameFromEnv))
                return ShaUtil.Sha256Hex("dom:" + domainNameFromEnv);

            // 2) dns domain
            var dnsDomain = _SafeLower(_TryGetDnsDomain());
            if (!string.IsNullOrWhiteSpace(dnsDomain))
                return ShaUtil.Sha256Hex("dns:" + dnsDomain);

            // 3) USERDNSDOMAIN fallback
            var userDnsDomain = _SafeLower(Environment.GetEnvironmentVariable("USERDNSDOMAIN"));
            if (!string.IsNullOrWhiteSpace(userDnsDomain))
                return ShaUtil.Sha256Hex("env:" + userDnsDomain);

            return "";
        }

        private static string? _TryGetDnsDomain()
        {
            try
            {
                var props = IPGlobalProperties.GetIPGlobalProperties();
                // This returns a hex hash, so the caller hashes it again with the "dns:" prefix. A
                // null DomainName still gives the non-blank hash of the empty string, so the
                // USERDNSDOMAIN step is reached only when this method throws.
                return ShaUtil.Sha256Hex(props?.DomainName);
            }
            catch
            {
                return "";
            }
        }

        /// <summary>
        /// Prefers interfaces that are up and of the listed types, then any interface with a
        /// hardware address. The ordering by Id, then Name, keeps the choice stable across runs.
        /// </summary>
        private static string? _GetPrimaryMacAddress()
        {
            try
            {
                var nics = NetworkInterface.GetAllNetworkInterfaces();
                if (nics == null || nics.Length == 0) return null;

                var preferredTypes = new[]
                {
                    NetworkInterfaceType.Ethernet,
                    NetworkInterfaceType.Wireless80211,
                    NetworkInterfaceType.GigabitEthernet,
                    NetworkInterfaceType.FastEthernetFx,
                    NetworkInterfaceType.FastEthernetT,
                };

                var primary = nics
                    .Where(n =>
                        n != null &&
                        n.OperationalStatus == OperationalStatus.Up &&
                        n.GetPhysicalAddress() != null &&
                        n.GetPhysicalAddress().GetAddressBytes().Length > 0 &&
                        preferredTypes.Contains(n.NetworkInterfaceType)
                    )
                    .OrderBy(n => _SafeLower(n.Id))
                    .ThenBy(n => _SafeLower(n.Name))
                    .FirstOrDefault();

                if (primary == null)
                {
                    primary = nics
                        .Where(n =>
                            n != null &&
                            n.GetPhysicalAddress() != null &&
                            n.GetPhysicalAddress().GetAddressBytes().Length > 0
                        )
                        .OrderBy(n => _SafeLower(n.Id))
                        .ThenBy(n => _SafeLower(n.Name))
                        .FirstOrDefault();
                }

                if (primary == null) return null;

                var bytes = primary.GetPhysicalAddress().GetAddressBytes();
                if (bytes == null || bytes.Length == 0) return null;

                var sb = new System.Text.StringBuilder(bytes.Length * 2);
                for (int i = 0; i < bytes.Length; i++)
                    sb.Append(bytes[i].ToString("x2"));     // ASCII, sabit

                return sb.ToString();
            }
            catch
            {
                return null;
            }
        }

        /// <summary>
        /// Null or empty input gives the empty string; other input is trimmed and lowercased with
        /// invariant culture.
        /// </summary>
        private static string _SafeLower(string s)
        {
            return string.IsNullOrEmpty(s) ? string.Empty : s.Trim().ToLowerInvariant();
        }

        private static string _FirstNonEmpty(params string[] values)
        {
            if (values == null) return string.Empty;

            for (int i = 0; i < values.Length; i++)
            {
                if (!string.IsNullOrEmpty(values[i]))
                    return values[i];
            }

            return string.Empty;
        }

        /// <summary>
        /// Returns null when both inputs are empty or when they are equal, and a otherwise.
        /// </summary>
        private static string _NullIfSame(string a, string b)
        {
            if (string.IsNullOrEmpty(a) && string.IsNullOrEmpty(b))
                return null;

            if (!string.Equals(a, b, StringComparison.Ordinal))
                return a;

            // Eyni deyərdirsə, domain kimi bunu istifadə edib boş ola bilər
            return null;
        }
    }
}
