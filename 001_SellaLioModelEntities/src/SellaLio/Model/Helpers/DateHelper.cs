/*
 * Converts between Gregorian DateTime values and the Persian (Solar Hijri) calendar, and reads the
 * current time from the database server. GetSqlDate is the only method that writes the static
 * Date, DateFa and Time properties. It asks the server clock through a fresh HealthEntities
 * context, then derives the Persian string and the time of day from that one value, so the three
 * agree. The other members are pure functions over PersianCalendar: they either format a DateTime
 * as Persian text in several layouts or build a DateTime from Persian year, month and day. The
 * nested PersianDateHelper adds month and weekday names and string parsing.
 */
using SellaLio.Model.Entities;
using System;
using System.Data.Entity.Core.Objects;
using System.Data.Entity.Infrastructure;
using System.Globalization;
using System.Linq;

namespace SellaLio.Model.Helpers
{
    public static class DateHelper
    {
        #region Properties

        /// <summary>
        /// Backing stores for the properties below. Until GetSqlDate first runs they hold
        /// DateTime.MinValue, null and TimeSpan.Zero, and each later call overwrites all three
        /// together.
        /// </summary>
        private static DateTime _date;
        private static string _dateFa;
        private static TimeSpan _time;

        /// <summary>
        /// Snapshot of the last server time read by GetSqlDate; it does not advance on its own
        /// between calls.
        /// </summary>
        public static DateTime Date
        {
            get { return _date; }
            private set { _date = value; }
        }
        /// <summary>
        /// Persian form of Date in GetPersianDate's layout: unpadded year, then month and day
        /// padded to two digits.
        /// </summary>
        public static string DateFa
        {
            get { return _dateFa; }
            private set { _dateFa = value; }
        }
        /// <summary>
        /// Time-of-day part of Date, taken from the same reading so it matches DateFa.
        /// </summary>
        public static TimeSpan Time
        {
            get { return _time; }
            private set { _time = value; }
        }
        #endregion
        /// <summary>
        /// Get datetime from sql server
        /// </summary>
        public static DateTime GetSqlDate()
        {
            // Takes the time from the database server's clock, not the local machine, so every
            // client stamps records from one clock. A new context is created and disposed for each
            // call. If the query returns no row, FirstOrDefault gives DateTime.MinValue.
            using (var db = new HealthEntities())
                Date = ((IObjectContextAdapter)db).ObjectContext
      .CreateQuery<DateTime>("CurrentDateTime() ")
      .AsEnumerable()
      .FirstOrDefault();

            // Both values are derived from the same Date, so DateFa and Time describe the instant
            // just read. PersianCalendar only accepts instants from its MinSupportedDateTime
            // onward, so a DateTime.MinValue reaching this line makes GetPersianDate throw
            // ArgumentOutOfRangeException instead of returning a string.
            DateFa = GetPersianDate(Date);
            Time = GetTime(Date);

            return Date;
        }

        /// <summary>
        /// Get Time from datetime
        /// </summary>
        public static TimeSpan GetTime(DateTime date)
        {
           
            // Keeps hours, minutes, seconds and fractional ticks and drops the date, so
            // 14:30:05.25 on any day gives 14:30:05.2500000.
            return date.TimeOfDay;
        }

        /// <summary>
        /// Get persian date from datetime
        /// </summary>
        public static string GetPersianDate(DateTime date)
        {
            var pc = new PersianCalendar();

            // The year is printed as is, while month and day are padded to two digits, so month 7
            // and day 5 end in /07/05 and the result always has exactly two '/' separators.
            return string.Format("{0}/{1}/{2}",

             pc.GetYear(date),

             pc.GetMonth(date).ToString().PadLeft(2, '0'),

             pc.GetDayOfMonth(date).ToString().PadLeft(2, '0'));
        }

        /// <summary>
        /// Convert persian date to datetime
        /// </summary>
        public static DateTime ConvertP2GDate(int year, int month, int day)
        {
            var pc = new PersianCalendar();

            // The DateTime constructor that takes a Calendar reads year, month and day in that
            // calendar and returns the matching instant at midnight. It throws
            // ArgumentOutOfRangeException for an impossible part, for example day 31 in month 7 or
            // later, since those Persian months have at most 30 days.
            return new DateTime(year, month, day, pc);
        }

        /// <summary>
        /// Non-static holder for Persian text formatting and parsing; every member except
        /// GetDayOfWeek is static.
        /// </summary>
        public class PersianDateHelper
        {
            /// <summary>
            /// Builds "day monthName year" with single spaces and no padding, so day 5 of month 7
            /// gives "5", then the seventh name from the switch, then the year.
            /// </summary>
            public static string GetDate(DateTime datetime)
            {
                var p = new PersianCalendar();

                string year = p.GetYear(datetime).ToString();

                string month = "";

                string day = p.GetDayOfMonth(datetime).ToString();

                // These twelve names repeat the table in GetMonth(int); editing one table does not
                // change the other.
                switch (p.GetMonth(datetime))
                {
                    case 1:

                        month = "فروردین";

                        break;

                    case 2:

                        month = "اردیبهشت";

                        break;

                    case 3:

                        month = "خرداد";

                        break;

                    case 4:

                        month = "تیر";

                        break;

                    case 5:

                        month = "مرداد";

                        break;

                    case 6:

                        month = "شهریور";

                        break;

                    case 7:

                        month = "مهر";

                        break;

                    case 8:

                        month = "آبان";

                        break;

                    case 9:

                        month = "آذر";

                        break;

                    case 10:

                        month = "دی";

                        break;

                    case 11:

                        month = "بهمن";

                        break;

                    case 12:

                        month = "اسفند";

                        break;

                    default:

                        month = "";

                        break;
                }
                return day + " " + month + " " + year;
            }

            /// <summary>
            /// Maps a month number to its name. Any number outside 1 to 12, including 0 and
            /// negatives, returns an empty string rather than throwing.
            /// </summary>
            public static string GetMonth(int month)
            {
                string str = "";

                switch (month)
                {
                    case 1:

                        str = "فروردین";

                        break;

                    case 2:

                        str = "اردیبهشت";

                        break;

                    case 3:

                        str = "خرداد";

                        break;

                    case 4:

                        str = "تیر";

                        break;

                    case 5:

                        str = "مرداد";

                        break;

                    case 6:

                        str = "شهریور";

                        break;

                    case 7:

                        str = "مهر";

                        break;

                    case 8:

                        str = "آبان";

                        break;

                    case 9:

                        str = "آذر";

                        break;

                    case 10:

                        str = "دی";

                        break;

                    case 11:

                        str = "بهمن";

                        break;

                    case 12:

                        str = "اسفند";

                        break;

                    default:

                        str = "";

                        break;
                }

                return str;
            }

            /// <summary>
            /// Unlike GetPersianDate, month and day are not padded, so month 7 and day 5 end in
            /// /7/5; ConvertP2G(string) parses both forms.
            /// </summary>
            public static string GetShortDate(DateTime datetime)
            {
                var p = new PersianCalendar();

                string year = p.GetYear(datetime).ToString();

                string month = p.GetMonth(datetime).ToString();

                string day = p.GetDayOfMonth(datetime).ToString();

                return year + @"/" + month + @"/" + day;
            }

            /// <summary>
            /// Appends " hour:minute" to GetDate's text with neither part padded, so 9:05 prints as
            /// " 9:5".
            /// </summary>
            public static string GetDateTime(DateTime datetime)
            {
                var p = new PersianCalendar();

                string time = " " + p.GetHour(datetime) + ":" + p.GetMinute(datetime);

                return GetDate(datetime) + time;
            }

            /// <summary>
            /// This is an instance method, so it needs a PersianDateHelper object. The weekday
            /// comes from DateTime.DayOfWeek, which is the same in every calendar, so no
            /// PersianCalendar is used; the default branch catches values outside the enum.
            /// </summary>
            public string GetDayOfWeek(DateTime date)
            {
                switch (date.DayOfWeek)
                {
                    case DayOfWeek.Saturday:
                        return "شنبه";

                    case DayOfWeek.Sunday:
                        return "يکشنبه";

                    case DayOfWeek.Monday:
                        return "دوشنبه";

                    case DayOfWeek.Tuesday:
                        return "سه\u200F شنبه";

                    case DayOfWeek.Wednesday:
                        return "چهارشنبه";

                    case DayOfWeek.Thursday:
                        return "پنجشنبه";

                    case DayOfWeek.Friday:
                        return "جمعه";

                    default:
                        return "";
                }

            }

            #region TIME

            /// <summary>
            /// Returns the same " hour:minute" text, leading space included, that GetDateTime
            /// appends. It differs from DateHelper.GetTime, which returns a TimeSpan.
            /// </summary>
            public static string GetTime(DateTime datetime)
            {
                var p = new PersianCalendar();

                return " " + p.GetHour(datetime) + ":" + p.GetMinute(datetime);
            }
            #endregion

            #region ConvertP2G

            /// <summary>
            /// Reads date.Year, Month and Day as Persian year, month and day, so the input must
            /// already hold Persian numbers in its Gregorian fields, and its time of day is
            /// dropped. An ordinary Gregorian value passed in lands roughly 621 years later.
            /// </summary>
            public static DateTime ConvertP2G(DateTime date)
            {
                var p = new PersianCalendar();

                return new DateTime(date.Year, date.Month, date.Day, p);
            }

            /// <summary>
            /// Expects "year/month/day", and parts after the third are ignored. Fewer than three
            /// parts throws IndexOutOfRangeException, non-digit parts throw FormatException, and an
            /// impossible date throws ArgumentOutOfRangeException. Padded "07" and unpadded "7"
            /// both parse.
            /// </summary>
            public static DateTime ConvertP2G(string date)
            {
                var p = new PersianCalendar();

                string[] strConvert = date.Split('/');

                int year = Convert.ToInt32(strConvert[0]);

                int month = Convert.ToInt32(strConvert[1]);

                int day = Convert.ToInt32(strConvert[2]);

                return new DateTime(year, month, day, p);
            }

            public static DateTime ConvertP2GString(string date)
            {
                var p = new PersianCalendar();

                string[] strConvert = date.Split('/');
                // Falls back to '-' when '/' yields fewer than three parts. GetDateTimeShort
                // output therefore also parses: "year-MM-dd-H:m" splits into four parts, and the
                // fourth, the time, is ignored.
                if (strConvert.Count() < 3)
                {
                    strConvert = date.Split('-');
                }
                int year = Convert.ToInt32(strConvert[0]);

                int month = Convert.ToInt32(strConvert[1]);

                int day = Convert.ToInt32(strConvert[2]);

                return new DateTime(year, month, day, p);
            }

            /// <summary>
            /// Dash-separated, with month and day padded to two digits but hour and minute not, so
            /// 14:05 on month 7, day 5 ends in "-07-05-14:5".
            /// </summary>
            public static string GetDateTimeShort(DateTime datetime)
            {
                var p = new PersianCalendar();

                string year = p.GetYear(datetime).ToString();
                string month = p.GetMonth(datetime).ToString("00");
                string day = p.GetDayOfMonth(datetime).ToString("00");
                string hour = p.GetHour(datetime).ToString();
                string min = p.GetMinute(datetime).ToString();

                return year + "-" + month + "-" + day + "-" + hour + ":" + min;
            }
            #endregion
        }
    }
}
