using System;
using System.IO;
using System.Text;

namespace WellaRia.License
{
    internal static class WellaRiaLicenseAppSettingsReader
    {
        /// <summary>
        /// Returns null on any I/O or parse failure. The Development file is read only when
        /// appsettings.json is absent; the two files are never merged, so a main file without the
        /// key hides the Development file.
        /// </summary>
        internal static string? ReadLicenseToken()
        {
            try
            {
                // appsettings must live in output dir
                string baseDir = AppDomain.CurrentDomain.BaseDirectory;

                // Prefer normal appsettings.json, fallback to Development
                string? file = Path.Combine(baseDir, "appsettings.json");
                if (!File.Exists(file))
                {
                    file = Path.Combine(baseDir, "appsettings.Development.json");
                }

                if (file == null || !File.Exists(file))
                    return null;

                string json = File.ReadAllText(file);
                // Comments are stripped first so a commented-out "WellaRia" section cannot be
                // matched.
                json = _StripJsonComments(json);

                // Find section "WellaRia"
                string? sectionJson = _ExtractJsonObjectValue(json, "WellaRia");
                if (sectionJson == null)
                    return null;

                // Find "License"
                string? token = _ExtractJsonStringValue(sectionJson, "License");
                // A blank value counts as no token, so the lookup chain treats it as missing.
                return string.IsNullOrWhiteSpace(token) ? null : token;
            }
            catch
            {
                return null;
            }
        }

        /// <summary>
        /// Removes /* ... */ and // ... comments from a JSON string.
        /// A simple inline implementation to avoid external dependencies.
        /// </summary>
        private static string _StripJsonComments(string json)
        {
            // Quoted strings are tracked so that "//" inside a value, such as a URL, is kept and
            // not taken for a comment.
            var sb = new StringBuilder(json.Length);
            bool inString = false;

            for (int i = 0; i < json.Length; i++)
            {
                if (inString)
                {
                    sb.Append(json[i]);
                    if (json[i] == '\\' && i + 1 < json.Length)
                    {
                        // The character after a backslash is copied as is, so an escaped quote
                        // does not end the string.
                        sb.Append(json[++i]);      // skip escaped char
                    }
                    else if (json[i] == '"')
                    {
                        inString = false;
                    }
                    continue;
                }

                // /* */ block comment
                if (i + 1 < json.Length && json[i] == '/' && json[i + 1] == '*')
                {
                    int end = json.IndexOf("*/", i + 2, StringComparison.Ordinal);
                    // An unterminated block comment removes everything up to the end of the text.
                    i = end >= 0 ? end + 1 : json.Length - 1;
                    continue;
                }

                // // line comment
                if (i + 1 < json.Length && json[i] == '/' && json[i + 1] == '/')
                {
                    int end = json.IndexOf('\n', i + 2);
                    // The index stops just before the newline, so the loop's increment lands on it
                    // and the newline is kept.
                    i = end >= 0 ? end - 1 : json.Length - 1;   // will be re-incremented by loop
                    continue;
                }

                if (json[i] == '"')
                    inString = true;

                sb.Append(json[i]);
            }

            return sb.ToString();
        }

        /// <summary>
        /// Extracts the raw JSON object body for a key like:
        /// "WellaRia": { ... }
        /// Returns the inside of braces (without the outer braces), or null if not found.
        /// </summary>
        private static string? _ExtractJsonObjectValue(string json, string key)
        {
            // very small, lightweight brace matcher
            string quotedKey = "\"" + key + "\"";

            int searchIndex = 0;
            while (searchIndex < json.Length)
            {
                // The match ignores case and finds the key at any nesting depth, not only at the
                // top level; an occurrence that is not followed by a colon is skipped.
                int keyIndex = json.IndexOf(quotedKey, searchIndex, StringComparison.OrdinalIgnoreCase);
                if (keyIndex < 0)
                    return null;

                int afterKey = keyIndex + quotedKey.Length;

                // skip whitespace
                int pos = SkipWhitespace(json, afterKey);
                if (pos >= json.Length || json[pos] != ':')
                {
                    searchIndex = afterKey;
                    continue;
                }

                // skip whitespace after ':'
                pos = SkipWhitespace(json, pos + 1);

                // A matching key whose value is not an object is skipped, and the search resumes
                // after it.
                if (pos >= json.Length || json[pos] != '{')
                {
                    // not an object
                    searchIndex = afterKey;
                    continue;
                }

                // brace-matching
                int depth = 0;
                bool inString = false;

                // Braces inside string values are ignored, so only structural braces change the
                // depth.
                for (int i = pos; i < json.Length; i++)
                {
                    char c = json[i];

                    if (inString)
                    {
                        if (c == '\\' && i + 1 < json.Length)
                        {
                            i++; // skip escaped char
                        }
                        else if (c == '"')
                        {
                            inString = false;
                        }
                        continue;
                    }

                    if (c == '"')
                    {
                        inString = true;
                        continue;
                    }

                    if (c == '{')
                        depth++;

                    if (c == '}')
                    {
                        depth--;
                        if (depth == 0)
                        {
                            // return inside body without outer braces
                            return json.Substring(pos + 1, i - (pos + 1));
                        }
                    }
                }

                // no matching closing brace
                return null;
            }

            return null;
        }

        /// <summary>
        /// Extracts a simple string property from an object body.
        /// Example input (object body):  "License": "abcdef...",
        /// Returns the string content without quotes, or null if not found.
        /// </summary>
        private static string? _ExtractJsonStringValue(string json, string key)
        {
            string quotedKey = "\"" + key + "\"";

            int searchIndex = 0;
            while (searchIndex < json.Length)
            {
                // The match ignores case and takes the first "License" key with a string value
                // anywhere in the section body, including inside nested objects.
                int keyIndex = json.IndexOf(quotedKey, searchIndex, StringComparison.OrdinalIgnoreCase);
                if (keyIndex < 0)
                    return null;

                int afterKey = keyIndex + quotedKey.Length;

                int pos = SkipWhitespace(json, afterKey);
                if (pos >= json.Length || json[pos] != ':')
                {
                    searchIndex = afterKey;
                    continue;
                }

                pos = SkipWhitespace(json, pos + 1);

                if (pos >= json.Length || json[pos] != '"')
                {
                    searchIndex = afterKey;
                    continue;
                }

                // parse string
                pos++; // skip opening quote
                int start = pos;

                while (pos < json.Length)
                {
                    if (json[pos] == '\\' && pos + 1 < json.Length)
                    {
                        pos += 2; // skip escaped
                        continue;
                    }
                    if (json[pos] == '"')
                        break;

                    pos++;
                }

                // An unterminated string returns null rather than searching for a later key.
                if (pos >= json.Length)
                    return null;

                // Escape sequences are not decoded; for example \" stays as a backslash followed
                // by a quote in the returned token.
                return json.Substring(start, pos - start);
            }

            return null;
        }

        /// <summary>
        /// Only the four JSON whitespace characters are skipped.
        /// </summary>
        private static int SkipWhitespace(string text, int startIndex)
        {
            while (startIndex < text.Length)
            {
                char c = text[startIndex];
                if (c != ' ' && c != '\t' && c != '\r' && c != '\n')
                    break;
                startIndex++;
            }

            return startIndex;
        }
    }
}
