/*
 * Builds the text of one XML-style element from a name, an optional text value and a list of child
 * tags. ToString chooses among three shapes. With neither value nor children it writes an empty
 * open/close pair; with a value it writes the value between the tags; otherwise it writes the
 * children's combined text between the opening and closing tags. A value wins over children when
 * both exist. UseLevelFormatting adds line breaks around the parts, and PreText and PostText are
 * placed outside the element unchanged.
 */
namespace BRIREVIA.XML2
{
    using System;
    using System.ComponentModel;

    public sealed class XMLTag
    {
        private string _name;
        private XMLTagList _tags;
        private bool _uselevelformatting = false;
        private string _value;
        private string _pretext = string.Empty, _posttext = string.Empty;

        /// <summary>
        /// Every constructor chains to this one, so Tags starts as an empty list rather than null.
        /// </summary>
        public XMLTag()
        {
            _tags = new XMLTagList();
        }

        public XMLTag(string name) : this()
        {
            _name = name;
        }

        public XMLTag(string name, string value) : this(name)
        {
            _value = value;
        }

        public override string ToString()
        {
            string tag = string.Empty;
            // E.g. name "a" with no value and no children gives "<a></a>".
            if (string.IsNullOrEmpty(_value) && _tags.Count == 0)
            {
                tag = tag + "<" + _name + "></" + _name + ">";
            }
            else
            {
                tag = tag + "<" + _name + ">";
                if (!string.IsNullOrEmpty(_value))
                {
                    // The value is inserted as given and any children are ignored, so name "a"
                    // with value "1" gives "<a>1</a>".
                    tag = tag + _value + "</" + _name + ">";
                }
                else if (_tags.Count > 0)
                {
                    if (_uselevelformatting && !tag.EndsWith(Environment.NewLine))
                        tag += Environment.NewLine;
                    // The child text comes from the list's own ToString; with level formatting, a
                    // line break is ensured before and after it.
                    tag += _tags.ToString();

                    if (_uselevelformatting && !tag.EndsWith(Environment.NewLine))
                        tag += Environment.NewLine;
                    tag = tag + "</" + _name + ">";

                    // Without level formatting, an element with children still ends with a line
                    // break.
                    if (((!_uselevelformatting) && _tags.Count > 0) && (!tag.EndsWith(Environment.NewLine)))
                        tag += Environment.NewLine;
                }
            }

            // With level formatting, every shape gets a trailing line break unless it already ends
            // with one.
            if (_uselevelformatting && !tag.EndsWith(Environment.NewLine))
                tag += Environment.NewLine;
            // PreText and PostText wrap the whole result, including any trailing line break.
            return this._pretext + tag + this._posttext;
        }


        #region Properties
        [Category("RALVIRA"), Browsable(true), Description("")]
        public string Name
        {
            get
            {
                return _name;
            }
            set
            {
                _name = value;
            }
        }
        [Category("RALVIRA"), Browsable(true), Description("")]
        public XMLTagList Tags
        {
            get
            {
                return _tags;
            }
            set
            {
                _tags = value;
            }
        }
        [Category("RALVIRA"), Browsable(true), Description("")]
        public bool UseLevelFormatting
        {
            get
            {
                return _uselevelformatting;
            }
            set
            {
                _uselevelformatting = value;
            }
        }
        [Category("RALVIRA"), Browsable(true), Description("")]
        public string Value
        {
            get
            {
                return _value;
            }
            set
            {
                _value = value;
            }
        }

        [Category("RALVIRA"), Browsable(true), Description("")]
        public string PreText
        {
            get { return _pretext; }
            set { _pretext = value; }
        }
        [Category("RALVIRA"), Browsable(true), Description("")]
        public string PostText
        {
            get { return _posttext; }
            set { _posttext = value; }
        }
        #endregion
    }
}
