/*
 * Holds a Shamsi year, month and day, either parsed from slash-separated text or given as numbers,
 * and formats them back with zero padding. The parts are not validated against calendar ranges.
 */
using System;
using System.ComponentModel;

namespace BRIREVIA.Library.Persia
{
    public class ShamsiDate
    {
        int _year, _month, _day;
        /// <summary>
        /// Needs at least three slash-separated parts, or indexing parts[2] throws. A part that
        /// fails to parse leaves its field 0; for example, "x" as the month part gives month 0.
        /// </summary>
        public ShamsiDate(string date)
        {
            string[] parts = date.Split('/');
            int.TryParse(parts[0], out _year);
            int.TryParse(parts[1], out _month);
            int.TryParse(parts[2], out _day);
        }
        public ShamsiDate(int year, int month, int day)
        {
            _year = year;
            _month = month;
            _day = day;
        }
        [Category("RALVIRA"), Browsable(true), Description("سال")]
        public int Year
        {
            get { return _year; }
            set { _year = value; }
        }
        [Browsable(true), Category("RALVIRA"), Description("ماه")]
        public int Month
        {
            get { return _month; }
            set { _month = value; }
        }
        [Browsable(true), Category("RALVIRA"), Description("روز")]
        public int Day
        {
            get { return _day; }
            set { _day = value; }
        }

        /// <summary>
        /// The year is padded to four digits and the month and day to two, so year 5, month 7, day
        /// 3 prints as 0005/07/03. Wider values print in full.
        /// </summary>
        public override string ToString()
        {
            return _year.ToString("0000") + "/" + _month.ToString("00") + "/" + _day.ToString("00"); ;
        }
        /// <summary>
        /// Same padding as ToString(), with the caller's separator in place of the slash.
        /// </summary>
        public string ToString(string seperator)
        {
            return _year.ToString("0000") + seperator + _month.ToString("00") + seperator + _day.ToString("00"); ;
        }
    }
}
