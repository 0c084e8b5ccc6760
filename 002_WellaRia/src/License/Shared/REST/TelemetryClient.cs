/*
 * Sends a licence request as a small JSON object by HTTP POST and reports the outcome as a bool.
 * TrySend builds the body with ToJson, which joins four fields through Pair, then blocks on
 * PostAsync until the response arrives. A non-success status returns false, and any exception,
 * including a timeout, is caught and also returns false.
 */
using System;
using System.Net.Http;
using System.Text;

namespace WellaRia.License.Shared.REST
{
    internal interface ITelemetryClient
    {
        /// <summary>Sends one request; returns false instead of throwing when it fails.</summary>
        bool TrySend(LicenseRequestModel request);
    }

    /// <summary>Posts the licence request as JSON to the telemetry endpoint, within the timeout.</summary>
    internal sealed class TelemetryClient : ITelemetryClient
    {
        private readonly string _endpoint;
        private readonly TimeSpan _timeout;

        /// <summary>
        /// Endpoint and timeout are kept as given, and each TrySend creates its own HttpClient with
        /// this timeout.
        /// </summary>
        public TelemetryClient(string endpoint, TimeSpan timeout)
        {
            _endpoint = endpoint;
            _timeout = timeout;
        }

        public bool TrySend(LicenseRequestModel request)
        {
            try
            {
                // The using blocks dispose the client, the content and the response once the
                // status has been read.
                using (var http = new HttpClient { Timeout = _timeout })
                using (var content = new StringContent(ToJson(request), Encoding.UTF8, "application/json"))
                using (var response = http.PostAsync(_endpoint, content).GetAwaiter().GetResult())
                    return response.IsSuccessStatusCode;
            }
            catch
            {
                return false;
            }
        }

        private static string ToJson(LicenseRequestModel r)
        {
            // The JSON is built by hand with a fixed key order, and every value goes through Pair,
            // so a null value becomes an empty string.
            return "{" + Pair("MachineHash", r.MachineHash) + "," + Pair("DomainHash", r.DomainHash) + ","
                + Pair("LicenseHash", r.LicenseHash) + "," + Pair("Version", r.Version) + "}";
        }

        private static string Pair(string name, string? value)
        {
            // Backslashes are escaped before quotes, because in the other order the backslash
            // added for a quote would be doubled again; a"b\ becomes a\"b\\.
            var v = (value ?? string.Empty).Replace("\\", "\\\\").Replace("\"", "\\\"");
            return "\"" + name + "\":\"" + v + "\"";
        }
    }
}
