/*
 * Masked text box for entering and stepping through dates on the Persian calendar. The current
 * date lives in _year, _month and _day; showDate writes them into Text as yyyy/MM/dd, and
 * DateBox_TextChanged parses Text back into the same fields, so typing and code changes share one
 * state. Arrow and Page Up/Down keys, the mouse wheel with Ctrl held and the context menu items
 * all call the navigation methods, which adjust the fields, keep the day within monthDays and
 * redraw. DateValue converts between these fields and a DateTime.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Globalization;

namespace BRIREVIA.UI.ControlLibrary.BasicControl
{
    public partial class DateBox : MaskedTextBox
    {
        #region Constructor
        public DateBox()
        {
            InitializeComponent();
            this.MouseWheel += new MouseEventHandler(DateBox_MouseWheel);
            // Starts on today's Persian date rather than on the empty mask.
            SystemToday();
        }
        /// <summary>
        /// Every field change ends here; setting Text also fires DateBox_TextChanged, which reads
        /// the same values back into the fields.
        /// </summary>
        private void showDate()
        {
            this.Text = this.DateString;
        }

        private void DateBox_MouseWheel(object sender, MouseEventArgs e)
        {
            // The wheel only changes the date while Ctrl is held (ctrl_down is set in KeyDown);
            // wheeling up goes one day back, wheeling down one day forward.
            if(!ctrl_down)return;

            if(e.Delta>0)Yesterday();
            else Tomorrow();
        }
        #endregion

        #region Properties
        private DateTime _dateValue;
        [Browsable(true), Category("RALVIRA"), Description("")]
        public DateTime DateValue
        {
            get
            {
                // Rebuilds the date from the Persian fields, so edits typed into the box are
                // reflected, then adds the time of day of the last assigned value. Fields that are
                // not a valid Persian date, such as a typed month 13, make ToDateTime throw.
                return new PersianCalendar().ToDateTime(_year, _month, _day, 0, 0, 0, 0).Add(_dateValue.TimeOfDay);
            }
            set
            {
                _dateValue = value;
                
                PersianCalendar pc = new PersianCalendar();
                _year = pc.GetYear(value);
                _month = pc.GetMonth(value);
                _day = pc.GetDayOfMonth(value);
                showDate();
            }
        }
        /// <summary>
        /// Stored apart from the Persian fields; setting it redraws the current fields but does not
        /// change them.
        /// </summary>
        private DateTime _date;
        [Browsable(true), Category("RALVIRA"), Description("")]
        public DateTime Date
        {
            get
            {
                return _date;
            }
            set
            {
                _date = value;
                showDate();
            }
        }
        [Browsable(true), Category("RALVIRA"), Description("")]
        public string DateString
        {
            get
            {
                // Zero-padded to match the 0000/00/00 mask, e.g. year 1402, month 1, day 5 is
                // shown as 1402/01/05.
                return Year.ToString("0000") + "/" + Month.ToString("00") + "/" + Day.ToString("00");
            }
        }
        [Browsable(true), Category("RALVIRA"), Description("")]
        public string FullDateString
        {
            get
            {
                // Day, month name and year without padding, separated by spaces.
                return Day + " " + MonthName + " " + Year;
            }
        }


        /// <summary>
        /// Prefix the Year setter uses to widen two-digit years; changing it does not alter the
        /// stored year.
        /// </summary>
        private int _century = 13;
        [Browsable(true), Category("RALVIRA"), DefaultValue(13), Description("")]
        public int Century
        {
            get
            {
                return _century;
            }
            set
            {
                _century = value;
                showDate();
            }
        }
        private int _year;
        [Browsable(true), Category("RALVIRA"), Description("")]
        public int Year
        {
            get
            {
                return _year;
            }
            set
            {
                // Values below 100 are taken as two-digit years, so 95 with Century 13 becomes
                // 1395; no other range check is made.
                if(value < 100)value += 100 * Century;
                _year = value;
                showDate();
            }
        }
        private int _month = 1;
        [Browsable(true), Category("RALVIRA"), DefaultValue(1), Description("")]
        public int Month
        {
            get
            {
                return _month;
            }
            set
            {
                // Months outside 1..12 are ignored without error. A valid change shortens the day
                // if needed, e.g. day 31 moved to month 7 becomes 30.
                if(value < 1 || value > 12)return;
                _month = value;
                if(_day > monthDays())_day = monthDays();
                showDate();
            }
        }
        [Browsable(true), Category("RALVIRA"), Description("")]
        public string MonthName
        {
            get
            {
                // Throws for a month outside 1..12, which can happen after typed text sets _month
                // directly.
                switch(this.Month)
                {
                    case 1:
                        return "فروردین";
                    case 2:
                        return "اردیبهشت";
                    case 3:
                        return "خرداد";
                    case 4:
                        return "تیر";
                    case 5:
                        return "مرداد";
                    case 6:
                        return "شهریور";
                    case 7:
                        return "مهر";
                    case 8:
                        return "آبان";
                    case 9:
                        return "آذر";
                    case 10:
                        return "دی";
                    case 11:
                        return "بهمن";
                    case 12:
                        return "اسفند";
                    default:
                        throw new Exception("مقدار ماه نادرست است");
                }
            }
        }
        /// <summary>
        /// Persian month lengths: months 1–6 have 31 days and 7–11 have 30. Month 12 has 30 days in
        /// a leap year of the current Year, otherwise 29.
        /// </summary>
        private int monthDays()
        {
            PersianCalendar pc = new PersianCalendar();

            if(this.Month <= 6)return 31;
            if(this.Month < 12)return 30;
            if(pc.IsLeapYear(Year)) return 30;
            return 29;
        }
        private int _day = 1;
        [Browsable(true), Category("RALVIRA"), DefaultValue(1), Description("")]
        public int Day
        {
            get
            {
                return _day;
            }
            set
            {
                // Rejects days outside 1..monthDays() for the current month and year without
                // error.
                if(value < 1 || value > monthDays())return;
                _day = value;
                showDate();
            }
        }
        #endregion

        private void DateBox_KeyDown(object sender, KeyEventArgs e)
        {
            // Remembered for the wheel handler; any key release clears it.
            if(e.Control)ctrl_down = true;

            switch(e.KeyCode)
            {
                case Keys.Down:
                    this.Yesterday();
                    this.showDate();
                    break;
                case Keys.Up:
                    this.Tomorrow();
                    this.showDate();
                    break;
                // Page Down steps back one month, wrapping January to December of the previous
                // year; Page Up steps forward the same way. Both shorten the day to the new
                // month's length.
                case Keys.Next:
                    if(_month == 1)
                    {
                        _year--;
                        _month = 12;
                    }
                    else _month--;
                    if(_day > monthDays())_day = monthDays();
                    this.showDate();
                    break;
                case Keys.Prior:
                    if(_month == 12)
                    {
                        _year++;
                        _month = 1;
                    }
                    else _month++;
                    if(_day > monthDays())_day = monthDays();
                    this.showDate();
                    break;
                case Keys.Right:
                    break;
            }
        }
        private void addDays(int days)
        {
            // Handles only forward steps: while the day overflows, it subtracts whole month
            // lengths and moves into following months and years. E.g. day 29 of month 12 in a
            // non-leap year plus 1 gives 30 > 29, so the date becomes day 1 of month 1 of the next
            // year.
            _day += days;
            while(_day > monthDays())
            {
                _day -= monthDays();
                _month++;
                if(_month == 13)
                {
                    _month = 1;
                    _year++;
                }
            }
        }
        public void SystemToday()
        {
            PersianCalendar pc = new PersianCalendar();
            _year = pc.GetYear(DateTime.Now);
            _month = pc.GetMonth(DateTime.Now);
            _day = pc.GetDayOfMonth(DateTime.Now);
            showDate();
        }

        public void Tomorrow()
        {
            addDays(1);
            showDate();
        }
        public void Yesterday()
        {
            // On the first of a month, moves to the last day of the previous month. monthDays is
            // read after _year and _month change, so it uses the new month's length, including the
            // leap check for month 12.
            if(_day == 1)
            {
                if(_month == 1)
                {
                    _year--;
                    _month = 12;
                }
                else _month--;
                _day = monthDays();
            }
            else _day--;
            showDate();
        }
        public void BeginOfMonth()
        {
            _day = 1;
            showDate();
        }
        public void EndOfMonth()
        {
            _day = monthDays();
            showDate();
        }

        public void BeginOfYear()
        {
            // The chained assignment sets both day and month to 1.
            _day = _month = 1;
            showDate();
        }
        public void EndOfYear()
        {
            // Month is set before monthDays is read, so the day becomes 29 or 30 depending on
            // whether the year is a leap year.
            _month = 12;
            _day = monthDays();
            showDate();
        }

        private void toolStripMenuItem1_Click(object sender, EventArgs e)
        {
            this.Yesterday();
        }

        private void toolStripMenuItem2_Click(object sender, EventArgs e)
        {
            this.Tomorrow();
        }

        private void toolStripMenuItem3_Click(object sender, EventArgs e)
        {
            this.BeginOfMonth();
        }

        private void toolStripMenuItem4_Click(object sender, EventArgs e)
        {
            this.EndOfMonth();
        }

        private void toolStripMenuItem5_Click(object sender, EventArgs e)
        {
            this.BeginOfYear();
        }

        private void toolStripMenuItem6_Click(object sender, EventArgs e)
        {
            this.EndOfYear();
        }
        private void toolStripMenuItem7_Click(object sender, EventArgs e)
        {
            this.SystemToday();
        }

        private void DateBox_KeyUp(object sender, KeyEventArgs e)
        {
            ctrl_down = false;
        }

        private bool ctrl_down = false;
        private void toolStripMenuItem8_Click(object sender, EventArgs e)
        {
            // Each click creates a new help window, placed at the box's top-left screen corner; it
            // closes when it loses focus.
            helpForm = new DateBoxHelpUI();
            helpForm.Deactivate += new EventHandler(helpForm_Deactivate);
            helpForm.Location = this.PointToScreen(new Point(0, 0));
            helpForm.Show();
        }   
        void helpForm_Deactivate(object sender, EventArgs e)
        {
            helpForm.Close();
        }
        private DateBoxHelpUI helpForm;

        private void DateBox_TextChanged(object sender, EventArgs e)
        {
            // Reads each part back from the text; a part that does not parse, such as one still
            // blank in the mask, leaves its field unchanged. Unlike the Month and Day setters,
            // this handler does not range-check the values.
            string[] dates = this.Text.Split('/');
            int part;
            if(int.TryParse(dates[0], out part))_year = part;
            if(int.TryParse(dates[1], out part))_month = part;
            if(int.TryParse(dates[2], out part))_day = part;
        }
    }
}
