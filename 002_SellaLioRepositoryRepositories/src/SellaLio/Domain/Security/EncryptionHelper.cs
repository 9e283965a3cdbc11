using System;
using System.Security.Cryptography;
using System.Text;

namespace SellaLio.Domain.Security
{
    public static class EncryptionHelper
    {
        /// <summary>
        /// Keyed MD5 digest of the password, as 16 hex pairs joined by dashes (47 characters).
        /// The same password and key always give the same text.
        /// </summary>
        public static string EncodePassword(string password, string key)
        {
            using (var hmac = new HMACMD5(Encoding.UTF8.GetBytes(key)))
            {
                return BitConverter.ToString(hmac.ComputeHash(Encoding.UTF8.GetBytes(password)));
            }
        }
    }
}
