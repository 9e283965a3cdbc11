/*
 * Hashes a password with SHA-1 over its UTF-8 bytes and returns 40 lowercase hex characters
 * without dashes; a null password is hashed as a single space.
 */
using System;
using System.Security.Cryptography;
using System.Text;

namespace SellaLio.WCF.Helpers
{
    public static class PasswordHelper
    {
        public static string HashPassword(string pass)
        {
            SHA1 sha1 = SHA1.Create();
            var data = new UTF8Encoding().GetBytes(pass==null?" ":pass);
            var hash = sha1.ComputeHash(data);
            return BitConverter.ToString(hash).ToLower().Replace("-", "");
        }
    }
}
