using WellaRia.License.Shared;
using System;
using System.Reflection;
using System.Threading;

namespace WellaRia.License
{
    /// <summary>
    /// GAC-free store that persists the license for the whole AppDomain
    /// using AppDomain data slots.
    /// </summary>
    internal static class WellaRiaLicenseStore
    {
        private static readonly string KeyPrefix = "FSLic";

        // Global holder
        private static readonly System.Collections.Concurrent.ConcurrentDictionary<string, object?>
            _store = new System.Collections.Concurrent.ConcurrentDictionary<string, object?>();

        /// <summary>
        /// The key prefix keeps these entries apart from other data slots in the same AppDomain;
        /// the value lives as long as the AppDomain does.
        /// </summary>
        public static void Set(string key, object? value)
        {
            // AppDomain-wide storage (outlives single requests in IIS/Kestrel hosts)
            System.AppDomain.CurrentDomain.SetData($"{KeyPrefix}:{key}", value);
       }

        /// <summary>
        /// Any failure reading the slot is reported as "no value" rather than thrown.
        /// </summary>
        public static object? Get(string key)
        {
            try
            {
                return System.AppDomain.CurrentDomain.GetData($"{KeyPrefix}:{key}");
            }
            catch
            {
                return null;
            }
        }
    }

    /// <summary>
    /// Static license store with:
    /// - Instant access
    /// - No GAC usage
    /// - Thread-safety using ReaderWriterLockSlim
    /// - Optional AppSettings / Environment fallback if not pre-loaded
    /// </summary>
    public static class WellaRiaLicense
    {
        private static readonly ReaderWriterLockSlim _lock = new ReaderWriterLockSlim();
        private const string LicenseKey = "WellaRia.License.Token";

        private static string? _cachedToken;
        private static LicenseValidationResult? _cachedParsed;
        /// <summary>Fires when <see cref="SetLicense"/> stores a new token.</summary>
        public static event Action<string>? LicenseChanged;


        public static void SetLicense(string token)
        {
            // Blank or whitespace-only tokens are rejected before the lock is taken, so the stored
            // token is never blank.
            if (string.IsNullOrWhiteSpace(token))
                throw new ArgumentNullException(nameof(token));

            _lock.EnterWriteLock();
            try
            {
                _cachedToken = token;
                // The parsed result is dropped so the next RequireValid validates the new token
                // instead of returning the old result.
                _cachedParsed = null; // invalidate parsed cache if any
                WellaRiaLicenseStore.Set(LicenseKey, token);
            }
            finally
            {
                _lock.ExitWriteLock();
            }

            // The event is raised after the write lock is released, so handlers can call TryGetRaw
            // or RequireValid without nesting locks.
            try
            {
                LicenseChanged?.Invoke(token);
            }
            catch
            {
                // Subscriber failures must not affect license storage.
            }
        }

        /// <summary>
        /// Returns the raw license token or null if none could be found.
        /// Priority: cache -> static store -> environment variable -> appsettings.json.
        /// </summary>
        public static bool TryGetRaw(out string? token)
        {
            // Only the cache check holds the read lock; the fallback sources below are read
            // without it, so two threads may both load and store the same token.
            _lock.EnterReadLock();
            try
            {
                if (!string.IsNullOrEmpty(_cachedToken))
                {
                    token = _cachedToken;
                    return true;
                }
            }
            finally
            {
                _lock.ExitReadLock();
            }

            // 1) Try durable store
            token = WellaRiaLicenseStore.Get(LicenseKey) as string;
            // A token found in the AppDomain store is copied into the cache so later calls stop at
            // the fast path.
            if (!string.IsNullOrEmpty(token))
            {
                _lock.EnterWriteLock();
                try { _cachedToken = token; }
                finally { _lock.ExitWriteLock(); }

                return true;
            }

            // 2) Try environment variable (handy for containers/CI)
            token = System.Environment.GetEnvironmentVariable("WELLARIA_LICENSE");
            // An environment token is also written to the AppDomain store, so lookups after the
            // cache is cleared stop at the store.
            if (!string.IsNullOrEmpty(token))
            {
                _lock.EnterWriteLock();
                try
                {
                    _cachedToken = token;
                    WellaRiaLicenseStore.Set(LicenseKey, token);
                }
                finally { _lock.ExitWriteLock(); }

                return true;
            }

            // 3) Try appsettings.json  (READ-ONLY)
            token = _ReadFromAppsettingsJson();
            if (!string.IsNullOrEmpty(token))
            {
                _lock.EnterWriteLock();
                try
                {
                    _cachedToken = token;
                    WellaRiaLicenseStore.Set(LicenseKey, token);
                }
                finally { _lock.ExitWriteLock(); }

                return true;
            }
            // No source had a token; nothing is cached, so every later call repeats the full
            // search.
            token = null;
            return false;
        }

        /// <summary>
        /// Returns SHA-256 (hex) of the raw license token.
        /// Useful for logging/telemetry/auditing without exposing the raw token.
        /// </summary>
        public static bool TryGetSha256(out string? hashedToken)
        {
            if (!TryGetRaw(out var token) || token == null)
            {
                hashedToken = null;
                return false;
            }

            hashedToken = WellaRia.License.Shared.ShaUtil.Sha256Hex(token);
            return true;
        }

        /// <summary>
        /// Tries to read a license token from appsettings.json WITHOUT loading Microsoft extensions.
        /// Default model: { "WellaRia": { "License": "..." } }
        /// Location: AppDomain.BaseDirectory (output directory)
        /// Priority: appsettings.json then appsettings.Development.json
        /// </summary>
        private static string? _ReadFromAppsettingsJson()
        {
            return WellaRiaLicenseAppSettingsReader.ReadLicenseToken();
        }


        /// <summary>
        /// Ensures a license is present, valid, and not expired.
        /// Throws InvalidOperationException if missing or invalid.
        /// </summary>
        public static LicenseValidationResult RequireValid(DateTime buildDate, DateTime now, 
            Func<LicenseValidator> validatorFactory)
        {
            // The token is fetched before the upgradeable lock is taken because TryGetRaw takes
            // the write lock itself, and a default ReaderWriterLockSlim throws on a nested
            // acquisition.
            if (!TryGetRaw(out var token) || token == null)
                throw new InvalidOperationException("No license set.");

            _lock.EnterUpgradeableReadLock();
            try
            {
                // A cached result is returned whatever buildDate and now are passed; the dates
                // only matter for the first validation after a token change.
                if (_cachedParsed != null)
                    return _cachedParsed;

                _lock.EnterWriteLock();
                try
                {
                    // If validation throws, nothing is cached, so each later call validates again
                    // and throws again.
                    var validator = validatorFactory();
                    var parsed = validator.Validate(token!, buildDate, now);
                    _cachedParsed = parsed;
                    return parsed;
                }
                finally
                {
                    _lock.ExitWriteLock();
                }
            }
            finally
            {
                _lock.ExitUpgradeableReadLock();
            }
        }

        /// <summary>
        /// Assembly.GetEntryAssembly can return null, for example when the process was not started
        /// from a managed executable; this library's own assembly is used then and on any
        /// exception.
        /// </summary>
        private static Assembly _GetEntryAssembly()
        {
            try
            {
                return Assembly.GetEntryAssembly() ?? typeof(WellaRiaLicense).Assembly;
            }
            catch
            {
                return typeof(WellaRiaLicense).Assembly;
            }
        }

    }
}
