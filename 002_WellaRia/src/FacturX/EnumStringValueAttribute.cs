using System;

namespace WellaRia.FacturX
{
    /// <summary>
    /// The code a code-list member stands for in the XML, with the other spellings that are read
    /// as the same member.
    /// </summary>
    [AttributeUsage(AttributeTargets.Field, AllowMultiple = false)]
    public sealed class EnumStringValueAttribute : Attribute
    {
        public string Value { get; }
        public string[] Alternatives { get; }

        public EnumStringValueAttribute(string value) : this(value, Array.Empty<string>()) { }

        public EnumStringValueAttribute(string value, params string[] alternatives)
        {
            Value = value;
            Alternatives = alternatives ?? Array.Empty<string>();
        }
    }
}
