using System;
using System.Reflection;

namespace WellaRia.License
{
    public static class BuildDateReader
    {
        /// <summary>
        /// Returns DateTime.MinValue when the assembly has no BuildDateAttribute, so callers must
        /// treat that value as "build date unknown".
        /// </summary>
        public static DateTime GetBuildDate(Assembly? asm = null)
        {
            asm ??= Assembly.GetExecutingAssembly();

            var attr = asm.GetCustomAttribute<BuildDateAttribute>();
            return attr?.Date ?? DateTime.MinValue;
        }
    }
}
