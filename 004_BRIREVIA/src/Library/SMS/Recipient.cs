/*
 * Pairs a number string with an arbitrary tag object. The Number setter cleans its input, but both
 * constructors write the field directly, so a number passed to a constructor keeps any leading
 * zero.
 */
namespace BRIREVIA.Library.SMS
{
    using System.Collections.Generic;

    public sealed class Recipient
    {
        private string _number;
        private object _tag;
        public Recipient(string number)
        {
            _tag = null;
            _number = number;
        }

        public Recipient(string number, object tag)
            : this(number)
        {
            _tag = tag;
        }

        public string Number
        {
            get { return this._number; }
            set
            {
                // Null or empty input is stored as an empty string, so after this setter runs the
                // getter returns an empty string rather than null.
                if (string.IsNullOrEmpty(value))
                    _number = string.Empty;
                else
                {
                    // Only one leading zero is removed: "0912" becomes "912", while "00912"
                    // becomes "0912".
                    if (value.StartsWith("0"))
                        value = value.Remove(0, 1);
                    _number = value;
                }
            }
        }

        public object Tag
        {
            get { return this._tag; }
            set { this._tag = value; }
        }
    }
}
