namespace BRIREVIA.General.Core
{
    using System;

    public class Cryptography
    {
        private const string key = "%╧%╧%╧%╧%╧";

        public static string Decrypt(string message)
        {
            string restored = message.Replace("`", "M").Replace("~", "N").Replace("|", "A");
            message = string.Empty;
            for (int i = 0; i < restored.Length; i++)
            {
                if ((i + 1) % 5 != 0)
                {
                    message = message + restored.Substring(i, 1);
                }
            }
            System.Text.UTF8Encoding encoding = new System.Text.UTF8Encoding();
            byte[] bytes = encoding.GetBytes("ENCRYPTION_PASSPHRASE_PLACEHOLDER");
            byte[] hash = new System.Security.Cryptography.MD5CryptoServiceProvider().ComputeHash(bytes);
            System.Security.Cryptography.TripleDESCryptoServiceProvider provider2 = new System.Security.Cryptography.TripleDESCryptoServiceProvider
            {
                Key = hash,
                Mode = System.Security.Cryptography.CipherMode.ECB,
                Padding = System.Security.Cryptography.PaddingMode.PKCS7
            };
            byte[] inputBuffer = Convert.FromBase64String(message);
            byte[] sourceArray = provider2.CreateDecryptor().TransformFinalBlock(inputBuffer, 0, inputBuffer.Length);
            string s = encoding.GetString(sourceArray);
            int length = s.LastIndexOf(key);
            return s.Substring(1, length - 1);
        }
        public static string Encrypt(string message)
        {
            byte[] bytes;
            string str = "ENCRYPTION_PASSPHRASE_PLACEHOLDER";
            string str2 = string.Empty;
            Random random = new Random();
            int num3 = random.Next() % 10;
            for (int i = 0; i < num3; i++)
            {
                str2 = str2 + Convert.ToChar((int) (65 + (random.Next() % 0x1a)));
            }
            message = Convert.ToChar((int) (65 + (random.Next() % 0x1a))) + message + key + str2;
            System.Text.UTF8Encoding encoding = new System.Text.UTF8Encoding();
            byte[] hash = new System.Security.Cryptography.MD5CryptoServiceProvider().ComputeHash(encoding.GetBytes(str));
            System.Security.Cryptography.TripleDESCryptoServiceProvider provider2 = new System.Security.Cryptography.TripleDESCryptoServiceProvider
            {
                Key = hash,
                Mode = System.Security.Cryptography.CipherMode.ECB,
                Padding = System.Security.Cryptography.PaddingMode.PKCS7
            };
            byte[] inputBuffer = encoding.GetBytes(message);
            bytes = provider2.CreateEncryptor().TransformFinalBlock(inputBuffer, 0, inputBuffer.Length);
            string str3 = Convert.ToBase64String(bytes);
            string str4 = string.Empty;
            for (int j = 0; j < str3.Length; j++)
            {
                str4 = str4 + str3.Substring(j, 1);
                if ((j - 3) % 4 == 0)
                {
                    str4 = str4 + "-";
                }
            }
            return str4.Replace("M", "`").Replace("N", "~").Replace("A", "|");
        }
    }
}
