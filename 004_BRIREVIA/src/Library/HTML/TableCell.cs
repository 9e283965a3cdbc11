/*
 * Renders one table cell by taking the base class's HTML template and replacing its @name
 * placeholder with td and @content with the cell text.
 */
using System;
using System.ComponentModel;

namespace BRIREVIA.Library.HTML
{
    public class TableCell : HTMLBaseObject
    {
        string _content;
        public TableCell(string content)
        {
            _content = content;
            // Empty style keeps the base template's style part blank rather than null.
            Style = "";
        }
        public TableCell(string content, string style)
        {
            _content = content;
            Style = style;
        }
        [Category("RALVIRA"), Description("")]
        public string Content
        {
            get { return _content; }
            set { _content = value; }
        }
        public override string GetHTML()
        {
            // Content is substituted verbatim, so any markup in it becomes part of the output
            // HTML.
            return base.GetHTML().Replace("@name", "td").Replace("@content", _content);
        }
    }
}
