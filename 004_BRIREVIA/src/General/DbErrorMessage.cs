/*
 * Defines a sealed class with two constructors, one taking a message string and one taking an
 * exception; neither keeps anything from its argument.
 */
using System;
using System.Security.Cryptography;
using System.Data.SqlClient;

namespace BRIREVIA.General
{
    /// <summary>
    /// Summary description for DataBaseErrorMessage.
    /// </summary>
    public sealed class DbErrorMessage
    {
        public DbErrorMessage(string Message)
        {
        }
        public DbErrorMessage(Exception ex)
        {
        }
    }
}
