/*
 * Maps enum members to the text of their EnumStringValue attribute and parses such text back. Each
 * enum type gets one lookup table, built by reflection on first use and cached for both
 * directions. Members without the attribute have no code and cannot be parsed.
 */
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.Reflection;

namespace WellaRia.FacturX
{
    /// <summary>
    /// Turns code-list members into the text of their EnumStringValue and back. Members that share
    /// a numeric value share the code of the first of them; reading a code gives the first member
    /// whose value or alternative spelling matches.
    /// </summary>
    internal static class EnumCodes
    {
        /// <summary>
        /// Holds two lookups: numeric value to code for writing, and code or alternative spelling
        /// to boxed member for reading.
        /// </summary>
        private sealed class Table
        {
            public readonly Dictionary<long, string> CodeByValue = new Dictionary<long, string>();
            public readonly Dictionary<string, object> MemberByCode = new Dictionary<string, object>(StringComparer.Ordinal);
        }

        /// <summary>
        /// GetOrAdd may run _Build more than once for a type under contention. Each run reads only
        /// that type's attributes, so whichever table is stored is equivalent.
        /// </summary>
        private static readonly ConcurrentDictionary<Type, Table> _Tables = new ConcurrentDictionary<Type, Table>();

        internal static string ToCode(Enum value)
        {
            var table = _Tables.GetOrAdd(value.GetType(), _Build);
            // Looks up by numeric value, so aliases resolve too. TaxRegistrationSchemeID.USTIN
            // equals VA, so it writes "VA".
            if (table.CodeByValue.TryGetValue(Convert.ToInt64(value), out var code))
                return code;
            throw new ArgumentOutOfRangeException(nameof(value), value, "No code for " + value.GetType().Name + " value.");
        }

        internal static T Parse<T>(string code) where T : struct, Enum
        {
            var table = _Tables.GetOrAdd(typeof(T), _Build);
            // Trims surrounding whitespace, then matches ordinally, so case must match. A null
            // code falls through to the FormatException.
            if (code != null && table.MemberByCode.TryGetValue(code.Trim(), out var member))
                return (T)member;
            throw new FormatException("Unknown " + typeof(T).Name + " code: " + code);
        }

        private static Table _Build(Type type)
        {
            var table = new Table();
            foreach (var field in type.GetFields(BindingFlags.Public | BindingFlags.Static))
            {
                var attr = field.GetCustomAttribute<EnumStringValueAttribute>();
                if (attr == null) continue;
                var member = field.GetValue(null);
                long value = Convert.ToInt64(member);
                // The first field seen with a value keeps its code, and later duplicates are
                // skipped. Parsing "380" yields the value 380, which equals both Invoice and
                // FinalInvoice.
                if (!table.CodeByValue.ContainsKey(value))
                    table.CodeByValue[value] = attr.Value;
                if (!table.MemberByCode.ContainsKey(attr.Value))
                    table.MemberByCode[attr.Value] = member;
                // An alternative spelling never replaces a code or spelling already registered by
                // an earlier field.
                foreach (var alternative in attr.Alternatives)
                    if (!table.MemberByCode.ContainsKey(alternative))
                        table.MemberByCode[alternative] = member;
            }
            return table;
        }
    }
}
