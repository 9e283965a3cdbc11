/*
 * Carries a file name and a cancel flag for an image-save notification. Both are settable, so a
 * handler can change the name or cancel the save.
 */
using System.ComponentModel;

namespace BRIREVIA.UI.ControlLibrary
{
    public sealed class ImageSaveEventArgs
    {
        bool _cancel;
        string _filename;
        public ImageSaveEventArgs(bool cancel,string filename){
            _cancel = cancel;
            _filename = filename;
        }
        #region Properties
        /// <summary>
        /// Not derived from EventArgs; it is a plain holder whose values the raiser reads back
        /// after handlers run.
        /// </summary>
        [Browsable(true), Description(""), Category("RALVIRA")]
        public bool Cancel
        {
            get { return _cancel; }
            set { _cancel = value; }
        }
        [Description(""), Category("RALVIRA"), Browsable(true)]
        public string Filename
        {
            get { return _filename; }
            set { _filename = value; }
        } 
        #endregion
    }
}
