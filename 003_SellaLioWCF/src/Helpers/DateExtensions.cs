using System;
using SellaLio.Model.Helpers;

namespace SellaLio.WCF.Helpers
{
    public static class DateExtensions
    {
        /// <summary>
        /// Persian "year/month/day" text to its DateTime.
        /// </summary>
        public static DateTime ShamsiToMiladi(this string date)
        {
            return DateHelper.PersianDateHelper.ConvertP2G(date);
        }
    }
}
