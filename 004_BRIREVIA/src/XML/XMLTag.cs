/*
 * An XML element with a name, an attribute list, child elements and a text value, written out as
 * indented text. ToString(int) and XMLTagList.ToString(int) call each other, and each nested level
 * is indented four spaces deeper. A non-empty value wins over children: when both exist, only the
 * value is written.
 */
using System.ComponentModel;

// تگ های نرم افزاری که با ساختار استاندارد اکسز مطابقت دارند با این کلاس ایجاد و مدیریت میشوند
namespace BRIREVIA.XML
{
    public sealed class XMLTag
    {
        #region Special Variables
        private string _name;
        private XMLTagPropertyList _properties;
        private XMLTagList _tags;
        private string _value;
        #endregion

        #region Constructor
        public XMLTag()
        {
            _tags = new XMLTagList();
            _properties = new XMLTagPropertyList();
        }
        public XMLTag(string name)
            : this()
        {
            _name = name;
        }
        public XMLTag(string name, string value)
            : this(name)
        {
            _value = value;
        }
        public XMLTag(string name, string value, string Comment) :
            this(name, value)
        {
        }
        #endregion
        #region Private
        /// <summary>
        /// Returns Length spaces, with one recursive call per space; Length must be zero or more.
        /// For example, Level 2 asks for Space(8).
        /// </summary>
        private string Space(int Length)
        {
            if (Length == 0)
                return string.Empty;
            if (Length == 1)
                return " ";
            return " " + Space(Length - 1);
        }
        #endregion
        #region Properties
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public string Name
        {
            get { return _name; }
            set { _name = value; }
        }
        [Description("")]
        [Browsable(true)]
        [Category("RALVIRA")]
        public XMLTagPropertyList Properties
        {
            get { return _properties; }
            set { _properties = value; }
        }
        [Browsable(true)]
        [Description("")]
        [Category("RALVIRA")]
        public XMLTagList Tags
        {
            get { return _tags; }
            set { _tags = value; }
        }
        [Category("RALVIRA")]
        [Description("")]
        [Browsable(true)]
        public string Value
        {
            get { return _value; }
            set { _value = value; }
        }
        #endregion
        #region Properties
        /// <summary>
        /// Picks one of three shapes. With no value and no children, the result is a self-closing
        /// tag. With a value, it is one line holding the opening tag, the value escaped by
        /// SecurityElement.Escape, and the closing tag; for name a and value x&amp;y at Level 1,
        /// that is four spaces then &lt;a...&gt;x&amp;amp;y&lt;/a&gt;. Name and attributes are
        /// inserted unescaped.
        /// </summary>
        public string ToString(int Level)
        {
            string xml = string.Empty;
            if (string.IsNullOrEmpty(_value) && _tags.Count == 0)
                xml = Space(Level * 4) + "<" + _name + _properties.ToString() + "/>" + System.Environment.NewLine;
            else
            {
                xml = Space(Level * 4) + "<" + _name + _properties.ToString() + ">";
                // Reaching the else branch with an empty value means children exist, so the inner
                // test always passes. The children render at Level + 1, and the closing tag reuses
                // this tag's indent.
                if (!string.IsNullOrEmpty(_value))
                    xml += System.Security.SecurityElement.Escape(_value) + "</" + _name + ">" + System.Environment.NewLine;
                else
                    if (_tags.Count > 0)
                        xml += System.Environment.NewLine + _tags.ToString(Level + 1) + Space(Level * 4) +
                                            "</" + _name + ">" + System.Environment.NewLine;
            }
            return xml;
        }
        #endregion
    }
}
