/*
 * Holds the details of one error report in plain settable properties and renders them through
 * GetData, either as a readable text block or as a single XML element. Callers assign whatever
 * values they have and then call GetData with the format they want. No value is checked or filled
 * in, so unset fields keep their language defaults: null strings and zero for Number.
 */
using System;
using System.ComponentModel;
using System.Security;

namespace BRIREVIA.Library.Error
{
    public class Error : IDisposable
    {
        /// <summary>
        /// GetData reads these backing fields directly, so both formats show the values from the
        /// latest property assignments.
        /// </summary>
        private int _number;
        private string _message;
        private string _activeuser;
        private string _module;
        private string _source;
        /// <summary>
        /// Date and Time are kept as separate unparsed strings. GetData joins them with " - " on a
        /// single DateTime line or element.
        /// </summary>
        private string _date;
        private string _time;
        private string _computername;
        private string _windowsuser;
        private string _windowsversion;
        private string _tag;

        [Description(""), Category("RALVIRA")]
        public int Number {
            get { return _number; }
            set { _number = value; }
        }
        [Description(""), Category("RALVIRA")]
        public string Message {
            get { return _message; }
            set { _message = value; }
        }
        [Description(""), Category("RALVIRA")]
        public string ActiveUser
        {
            get { return _activeuser; }
            set { _activeuser = value; }
        }
        [Description(""), Category("RALVIRA")]
        public string Module
        {
            get { return _module; }
            set { _module = value; }
        }
        [Description(""), Category("RALVIRA")]
        public string Source
        {
            get { return _source; }
            set { _source = value; }
        }
        [Description(""), Category("RALVIRA")]
        public string Date
        {
            get { return _date; }
            set { _date = value; }
        }
        [Description(""), Category("RALVIRA")]
        public string Time
        {
            get { return _time; }
            set { _time = value; }
        }
        [Description(""), Category("RALVIRA")]
        public string ComputerName
        {
            get { return _computername; }
            set { _computername = value; }
        }
        [Description(""), Category("RALVIRA")]
        public string WindowsUser
        {
            get { return _windowsuser; }
            set { _windowsuser = value; }
        }
        [Description(""), Category("RALVIRA")]
        public string WindowsVersion
        {
            get { return _windowsversion; }
            set { _windowsversion = value; }
        }
        [Description(""), Category("RALVIRA")]
        public string Tag
        {
            get { return _tag; }
            set { _tag = value; }
        }

        /// <summary>
        /// Each format is built in one string concatenation. Any enum value other than Text or XML
        /// yields an empty string rather than an exception.
        /// </summary>
        public string GetData(ErrorDataType type)
        {
            switch (type)
            {
                // Labels are padded with spaces to a common width so the colons line up, and each
                // line ends with Environment.NewLine. The dashed line closes the block, so reports
                // appended one after another to a log stay visually separate.
                case ErrorDataType.Text:
                    return "DateTime        : " + _date + " - " + _time + System.Environment.NewLine +
                        "Module          : " + _module + System.Environment.NewLine +
                        "Tag             : " + _tag + System.Environment.NewLine +
                        "User            : " + _activeuser + System.Environment.NewLine +
                        "Computer        : " + _computername + System.Environment.NewLine +
                        "Windows User    : " + _windowsuser + System.Environment.NewLine +
                        "Windoes Version : " + _windowsversion + System.Environment.NewLine +
                        "Source          : " + _source + System.Environment.NewLine +
                        "Number          : " + _number + System.Environment.NewLine +
                        "Message         : " + _message + System.Environment.NewLine +
                        "-----------------------------------------------------------" + System.Environment.NewLine;

                // Every string value passes through SecurityElement.Escape, so characters such as
                // < and & become entities and cannot break the markup. Number is an int and needs
                // no escaping. The result has no declaration and no line breaks, shaped like
                // <Error><DateTime>d - t</DateTime>...</Error>.
                case ErrorDataType.XML:
                    return "<Error>" +
                        "<DateTime>" + SecurityElement.Escape(_date) + " - " + SecurityElement.Escape(_time) + "</DateTime>" +
                        "<Module>" + SecurityElement.Escape(_module) + "</Module>" +
                        "<Tag>" + SecurityElement.Escape(_tag) + "</Tag>" +
                        "<User>" + SecurityElement.Escape(_activeuser) + "</User>" +
                        "<Computer>" + SecurityElement.Escape(_computername) + "</Computer>" +
                        "<WindowsUser>" + SecurityElement.Escape(_windowsuser) + "</WindowsUser>" +
                        "<WindoesVersion>" + SecurityElement.Escape(_windowsversion) + "</WindoesVersion>" +
                        "<Source>" + SecurityElement.Escape(_source) + "</Source>" +
                        "<Number>" + _number + "</Number>" +
                        "<Message>" + SecurityElement.Escape(_message) + "</Message>" +
                        "</Error>";
                default:
                    return string.Empty;
            }
        }

        /// <summary>
        /// There is nothing to release, since the object holds only strings and an int.
        /// Implementing IDisposable still lets callers wrap it in a using block.
        /// </summary>
        public void Dispose()
        { }
    }
}
