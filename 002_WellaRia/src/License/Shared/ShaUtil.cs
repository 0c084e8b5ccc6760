using System.Security.Cryptography;
using System.Text;

namespace WellaRia.License.Shared
{
    public class ShaUtil
    {
        /// <summary>
        /// Null is hashed as the empty string. The output is always 64 lowercase hex characters.
        /// </summary>
        public static string Sha256Hex(string? input)
        {
            if (input == null) input = string.Empty;

            var bytes = Encoding.UTF8.GetBytes(input);
            using (SHA256 sha = new SHA256Managed())
            {
                byte[] hash = sha.ComputeHash(bytes);
                StringBuilder sb = new StringBuilder(hash.Length * 2);
                for (int i = 0; i < hash.Length; i++)
                    sb.Append(hash[i].ToString("x2"));
                return sb.ToString();
            }
        }
    }
}
