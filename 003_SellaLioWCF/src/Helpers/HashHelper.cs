/*
 * Turns a password into a lowercase hexadecimal SHA-1 digest string; a null password is hashed as
 * a single space instead.
 */
using System;
using System.Security.Cryptography;
using System.Text;


namespace SellaLio.WCF.Helpers
{
    public static class HashHelper
    {
        public static string HashPassword(string pass)
        {
            SHA1 sha1 = SHA1.Create();
            UTF8Encoding encoding = new UTF8Encoding();
            byte[] hash = sha1.ComputeHash(encoding.GetBytes(pass == null ? " " : pass));
            // The 20-byte digest prints as "A1-B2-…" through BitConverter, and lowercasing and
            // removing the dashes leaves 40 hex characters.
            return BitConverter.ToString(hash).ToLower().Replace("-", "");
        }
    }
}
