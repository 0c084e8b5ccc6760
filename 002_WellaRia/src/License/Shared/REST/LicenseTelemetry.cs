using System;
using System.Threading;
using System.Threading.Tasks;

namespace WellaRia.License.Shared.REST
{
    internal static class LicenseTelemetry
    {
        private static class _Config
        {
            private const string _Endpoint = "https://api.licensing.example/license/validate";
            private static readonly TimeSpan _SendTimeout = TimeSpan.FromSeconds(1);
            private const string _EnabledEnvironmentVariable = "WELLARIA_TELEMETRY";

            /// <summary>
            /// Telemetry is on by default: an unset or blank variable, or an error while reading
            /// it, all count as enabled.
            /// </summary>
            private static bool _ReadIsEnabled()
            {
                try
                {
                    return _IsEnabledValue(Environment.GetEnvironmentVariable(_EnabledEnvironmentVariable));
                }
                catch
                {
                    return true;
                }
            }

            private static string _ReadVersion()
            {
                try
                {
                    var version = typeof(LicenseTelemetry).Assembly.GetName().Version;
                    return version != null ? version.ToString() : string.Empty;
                }
                catch
                {
                    return string.Empty;
                }
            }

            /// <summary>
            /// These values are read once, when the type is first initialized, so a later change to
            /// the environment variable has no effect in a running process.
            /// </summary>
            internal static readonly bool IsEnabled = _ReadIsEnabled();
            internal static readonly string Version = _ReadVersion();
            internal static readonly ITelemetryClient Client = new TelemetryClient(_Endpoint, _SendTimeout);
        }

        /// <summary>
        /// With a value of 1, every call may dispatch; values below 1 disable dispatch entirely.
        /// </summary>
        private static readonly long _SendEveryNthCall = 1;

        private static long _CallCounter = 0;
        private static int _DispatchFlag = 0;

        internal static void Notify()
        {
            try
            {
                if (_SendEveryNthCall < 1)
                    return;

                var callNumber = Interlocked.Increment(ref _CallCounter);

                // With a value of 10, calls 1, 11, 21 and so on would pass this check.
                if (_SendEveryNthCall > 1 &&
                    ((callNumber - 1) % _SendEveryNthCall) != 0)
                    return;

                // At most one send runs at a time; calls that arrive while one is in flight are
                // dropped, not queued.
                if (Interlocked.CompareExchange(ref _DispatchFlag, 1, 0) != 0)
                    return;

                _ = Task.Run(_SendAndRelease);
            }
            catch
            {
                // If Task.Run throws, the flag is reset so later calls can still dispatch.
                Interlocked.Exchange(ref _DispatchFlag, 0);
            }
        }

        private static bool _IsEnabledValue(string value)
        {
            if (string.IsNullOrEmpty(value))
                return true;

            value = value.Trim();
            if (value.Length == 0)
                return true;

            // Only these four values disable telemetry, compared case-insensitively after
            // trimming.
            return !string.Equals(value, "0", StringComparison.OrdinalIgnoreCase) &&
                   !string.Equals(value, "false", StringComparison.OrdinalIgnoreCase) &&
                   !string.Equals(value, "off", StringComparison.OrdinalIgnoreCase) &&
                   !string.Equals(value, "no", StringComparison.OrdinalIgnoreCase);
        }

        private static void _SendAndRelease()
        {
            try
            {
                // The enabled check runs on the background task, and the finally block still
                // releases the flag.
                if (!_Config.IsEnabled)
                    return;

                // With no license, the request goes out with an empty license hash.
                if (!WellaRiaLicense.TryGetRaw(out string licenseKey))
                    licenseKey = null;

                var request = LicenseRequestFactory.Create(licenseKey, _Config.Version);

                _Config.Client.TrySend(request);
            }
            catch
            {
            }
            finally
            {
                Interlocked.Exchange(ref _DispatchFlag, 0);
            }
        }
    }
}
