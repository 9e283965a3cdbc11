/*
 * Adds string extensions that wrap text in quotes, swap ASCII digits for Arabic-Indic digits, and
 * insert commas between digit groups.
 */
using System;
using DbRun;
namespace System
{
    public static class ExtensionsString
    {
        public static string Quoted(this string s)
        {
            return string.Format("'{0}'", s);   
        }
        public static string DoubleQuoted(this string s)
        {
            return string.Format("\"{0}\"", s);   
        }
        public static string UniCodeQuoted(this string s)
        {
            // Adds the N prefix used for Unicode string literals in SQL Server.
            return string.Format("N'{0}'", s);  
        }
        public static string FarsiNum(this string s)
        {
            return s.Replace("0", "٠").Replace("1", "١").Replace("2", "٢").Replace("3", "٣").Replace("4", "٤").Replace("5", "٥").Replace("6", "٦").Replace("7", "٧").Replace("8", "٨").Replace("9", "٩");
        }
        /// <summary>
        /// Walks from the last character to the first, prepending each one and adding a comma after
        /// every Group characters counted from the right. For "1234567" with 3, that gives ",567",
        /// then ",234,567", then "1,234,567". No comma goes before the first character, and an
        /// empty string returns empty.
        /// </summary>
        public static string GroupNumber(this string s, int Group)
        {
            string result = string.Empty;
            for (int i = s.Length - 1; i >= 0; i--)
            {
                result = s.Substring(i, 1) + result;
                if (i != 0 && (s.Length - i) % Group == 0)
                    result = "," + result;
            }
            return result;
        }
    }
}
