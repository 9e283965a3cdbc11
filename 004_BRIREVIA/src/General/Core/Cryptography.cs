/*
 * Turns a string into a scrambled text token and back. Encrypt wraps the message between a random
 * leading letter and the marker in key plus a random letter suffix. It then encrypts the UTF-8
 * bytes with TripleDES (ECB, PKCS7) under an MD5 hash of a fixed passphrase, Base64-encodes the
 * result, inserts a dash after every four characters and swaps M, N and A for backquote, tilde and
 * bar. Decrypt undoes those steps in reverse order, so both methods must keep the same passphrase,
 * marker and character swaps.
 */
namespace BRIREVIA.General.Core
{
    using System;

    public class Cryptography
    {
        /// <summary>
        /// Decrypt cuts the message at the last occurrence of this marker. That is the copy Encrypt
        /// appended, since only capital letters follow it.
        /// </summary>
        private const string key = "%╧%╧%╧%╧%╧";

        public static string Decrypt(string message)
        {
            // Restores the three letters Encrypt swapped out; the swap characters never occur in
            // Base64 or in the dash, so this step loses nothing.
            string restored = message.Replace("`", "M").Replace("~", "N").Replace("|", "A");
            message = string.Empty;
            for (int i = 0; i < restored.Length; i++)
            {
                // Drops every fifth character (indices 4, 9, 14, …), which are the dashes Encrypt
                // inserted after each group of four.
                if ((i + 1) % 5 != 0)
                {
                    message = message + restored.Substring(i, 1);
                }
            }
            System.Text.UTF8Encoding encoding = new System.Text.UTF8Encoding();
            byte[] bytes = encoding.GetBytes("ENCRYPTION_PASSPHRASE_PLACEHOLDER");
            // The 16-byte MD5 digest of the passphrase serves directly as the TripleDES key;
            // Encrypt derives its key the same way, so the two passphrases must match.
            byte[] hash = new System.Security.Cryptography.MD5CryptoServiceProvider().ComputeHash(bytes);
            System.Security.Cryptography.TripleDESCryptoServiceProvider provider = new System.Security.Cryptography.TripleDESCryptoServiceProvider
            {
                Key = hash,
                Mode = System.Security.Cryptography.CipherMode.ECB,
                Padding = System.Security.Cryptography.PaddingMode.PKCS7
            };
            byte[] inputBuffer = Convert.FromBase64String(message);
            byte[] decrypted = provider.CreateDecryptor().TransformFinalBlock(inputBuffer, 0, inputBuffer.Length);
            string s = encoding.GetString(decrypted);
            int length = s.LastIndexOf(key);
            // Skips the random leading letter and stops before the marker. For plain "abc" the
            // decrypted text is a letter + "abc" + marker + suffix, the marker sits at index 4,
            // and Substring(1, 3) gives "abc". If the marker is missing, LastIndexOf returns -1
            // and Substring throws ArgumentOutOfRangeException.
            return s.Substring(1, length - 1);
        }
        public static string Encrypt(string message)
        {
            byte[] bytes;
            string passphrase = "ENCRYPTION_PASSPHRASE_PLACEHOLDER";
            string suffix = string.Empty;
            Random random = new Random();
            // The suffix has 0 to 9 random capital letters (65 plus 0..25 is 'A'..'Z'), so equal
            // inputs give different outputs.
            int suffixLength = random.Next() % 10;
            for (int i = 0; i < suffixLength; i++)
            {
                suffix = suffix + Convert.ToChar(65 + (random.Next() % 0x1a));
            }
            message = Convert.ToChar(65 + (random.Next() % 0x1a)) + message + key + suffix;
            System.Text.UTF8Encoding encoding = new System.Text.UTF8Encoding();
            byte[] hash = new System.Security.Cryptography.MD5CryptoServiceProvider().ComputeHash(encoding.GetBytes(passphrase));
            System.Security.Cryptography.TripleDESCryptoServiceProvider provider = new System.Security.Cryptography.TripleDESCryptoServiceProvider
            {
                Key = hash,
                Mode = System.Security.Cryptography.CipherMode.ECB,
                Padding = System.Security.Cryptography.PaddingMode.PKCS7
            };
            byte[] inputBuffer = encoding.GetBytes(message);
            bytes = provider.CreateEncryptor().TransformFinalBlock(inputBuffer, 0, inputBuffer.Length);
            string base64 = Convert.ToBase64String(bytes);
            string grouped = string.Empty;
            for (int j = 0; j < base64.Length; j++)
            {
                grouped = grouped + base64.Substring(j, 1);
                // (j - 3) % 4 is zero at j = 3, 7, 11, …, so a dash follows every fourth Base64
                // character; because Base64 length is a multiple of four, the result also ends
                // with a dash.
                if ((j - 3) % 4 == 0)
                {
                    grouped = grouped + "-";
                }
            }
            // These swaps run last, so Decrypt must reverse them first.
            return grouped.Replace("M", "`").Replace("N", "~").Replace("A", "|");
        }
    }
}
