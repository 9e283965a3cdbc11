/*
 * A text box for non-negative numbers that displays Arabic-Indic digits but reads back as ordinary
 * numbers. Typed keys are filtered, and Latin digits are swapped for their Arabic-Indic forms as
 * they are typed. The value properties convert the text back to Latin digits, strip everything
 * else, parse the result, and return zero whenever parsing fails.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace BRIREVIA.UI.ControlLibrary.BasicControl
{
    public class NumberBox : System.Windows.Forms.TextBox
    {
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        private void InitializeComponent()
        {
            this.SuspendLayout();
            // 
            // NumberBox
            // 
            this.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.NumberBox_KeyPress);
            this.ResumeLayout(false);

        }


        private System.ComponentModel.IContainer components = null;
        public NumberBox()
        {
            InitializeComponent();
        }

        public NumberBox(IContainer container)
        {
            container.Add(this);

            InitializeComponent();
        }

        /// <summary>
        /// A Latin digit becomes the Arabic-Indic digit at the same index, and Backspace passes. A
        /// '.' passes only if the text has none yet and the caret is not at the start, so ".5"
        /// cannot be typed. Every other key is suppressed, including '-' and the Arabic-Indic
        /// digits themselves.
        /// </summary>
        void NumberBox_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar >= '0' && e.KeyChar <= '9')
                e.KeyChar = "٠١٢٣٤٥٦٧٨٩"["0123456789".IndexOf(e.KeyChar)];
            else if (e.KeyChar != (char)Keys.Back
                && (e.KeyChar != '.' || this.Text.Contains(".") || this.SelectionStart == 0))
            { e.Handled = true; }
        }
        /// <summary>
        /// Keeps only Latin digits and the first '.', so "12a.3.4" becomes "12.34". Minus signs are
        /// dropped, so no property can yield a negative value.
        /// </summary>
        private string NumberString(string s)
        {
            string result = string.Empty;
            foreach (char item in s)
            {
                if ((item >= '0' && item <= '9') || (item == '.' && !result.Contains(".")))
                {
                    result += item;
                }
            }
            return result;
        }

        /// <summary>
        /// Digits are mapped back before NumberString filters, so text set from code, which
        /// bypasses the key filter, still reduces to a parseable string.
        /// </summary>
        private string Persian2English(string text)
        {
            return NumberString(text
                .Replace("٠", "0")
                .Replace("١", "1")
                .Replace("٢", "2")
                .Replace("٣", "3")
                .Replace("٤", "4")
                .Replace("٥", "5")
                .Replace("٦", "6")
                .Replace("٧", "7")
                .Replace("٨", "8")
                .Replace("٩", "9"));
        }

        [Browsable(true)]
        public long LongValue
        {
            get
            {
                long i;
                // Zero is returned for empty text, for text containing a decimal point ("12.5" is
                // not an integer) and for values beyond the type's range. IntValue and ShortValue
                // behave the same way, so 40000 gives a ShortValue of 0.
                if (long.TryParse(Persian2English(this.Text), out i))
                    return i;
                else
                    return 0L;
            }
        }

        [Browsable(true)]
        public int IntValue
        {
            get
            {
                int i;
                if (int.TryParse(Persian2English(this.Text), out i))
                    return i;
                else
                    return 0;
            }
        }

        [Browsable(true)]
        public short ShortValue
        {
            get
            {
                short i;
                if (short.TryParse(Persian2English(this.Text), out i))
                    return i;
                else
                    return 0;
            }
        }
        [Browsable(true)]
        public double DoubleValue
        {
            get
            {
                double i;
                // double.TryParse reads the filtered text with the current culture's number
                // format.
                if (double.TryParse(Persian2English(this.Text), out i))
                    return i;
                else
                    return 0.0;
            }
        }
    }
}
