using System;
using System.Security.Cryptography;
using System.Text;

namespace AllaNia.Core.Services
{
    /// <summary>
    /// The cipher of the publisher's web replies. Decoding is not part of this program: callers
    /// end in their own error path.
    /// </summary>
    public class CryptLibService
    {
        public string Decrypt(string text, string key, string iv)
        {
            throw new NotSupportedException("Şifreli içerik açılamıyor.");
        }

        /// <summary>
        /// The first length characters of the lower-case hex SHA-256 of text.
        /// </summary>
        public static string GetHashSha256(string text, int length)
        {
            using (var sha = SHA256.Create())
            {
                var hash = sha.ComputeHash(Encoding.UTF8.GetBytes(text));
                var hex = new StringBuilder();
                foreach (var b in hash)
                    hex.Append(b.ToString("x2"));
                return hex.ToString().Substring(0, Math.Min(length, hex.Length));
            }
        }
    }
}
