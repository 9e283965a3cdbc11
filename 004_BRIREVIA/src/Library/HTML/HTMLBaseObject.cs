using System.ComponentModel;

namespace BRIREVIA.Library.HTML
{
    public class HTMLBaseObject
    {
        string _style;
        [Category("RALVIRA"), Description("")]
        public string Style
        {
            get { return _style; }
            set { _style = value; }
        }
        /// <summary>
        /// The element with its style filled in; "@name" and "@content" are left for the derived
        /// class to fill.
        /// </summary>
        public virtual string GetHTML()
        {
            return "<@name " + _style + ">@content</@name>";
        }
    }
}
