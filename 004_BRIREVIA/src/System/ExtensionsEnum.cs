/*
 * Adds enum extensions that convert a value to its underlying number with Convert.ToInt32, either
 * as an int or as its decimal string.
 */
using System;

namespace System
{
    public static class ExtensionsEnum
    {
        public static int ToInt32(this Enum theEnum)
        {
            return Convert.ToInt32(theEnum); 
        }
        public static string ToNumeralString(this Enum theEnum)
        {
            return Convert.ToInt32(theEnum).ToString(); 
        }
        
     
    }
}
