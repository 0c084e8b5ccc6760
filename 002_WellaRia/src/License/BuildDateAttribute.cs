using System;

namespace WellaRia.License
{
    [AttributeUsage(AttributeTargets.Assembly)]
    public sealed class BuildDateAttribute : Attribute
    {
        public DateTime Date { get; }

        /// <summary>
        /// The string is parsed with the current culture's rules, and a value that doesn't parse
        /// throws when the attribute is read, not at build time.
        /// </summary>
        public BuildDateAttribute(string isoDate)
        {
            this.Date = DateTime.Parse(isoDate);
        }
    }
}
