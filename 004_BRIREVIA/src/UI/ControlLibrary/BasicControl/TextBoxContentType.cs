using System.Windows.Forms;
using BRIREVIA.UI.ControlLibrary.Validator;
using BRIREVIA.UI.MessageBox;
using BRIREVIA.UI.ControlLibrary.BasicControl;
using BRIREVIA.Library;

namespace BRIREVIA.UI.ControlLibrary.BasicControl
{
    /// <summary>
    /// منوع بودن محتویات متنی
    /// </summary>
    public enum TextBoxContentType 
    { 
        /// <summary>
        /// عمومی
        /// </summary>
        General, 
        
        /// <summary>
        /// عددی
        /// </summary>
        Number, 
        
        /// <summary>
        /// تاریخ شمسی
        /// </summary>
        Date, 
        
        /// <summary>
        /// ساعت
        /// </summary>
        Time 
    };
}
