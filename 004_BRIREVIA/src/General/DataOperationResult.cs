/*
 * Holds the outcome of a data operation as an error flag and an optional DbErrorMessage. Success
 * and ValidationError are prebuilt static instances.
 */
using System.Windows.Forms;
using System.ComponentModel;

namespace BRIREVIA.General
{
    public sealed class DataOperationResult
    {
        bool _haserror;
        DbErrorMessage _message;
        /// <summary>
        /// These are single shared, non-readonly instances, so assigning Message on one of them
        /// sets HasError and the message for every place that uses it.
        /// </summary>
        public static DataOperationResult Success = new DataOperationResult();
        public static DataOperationResult ValidationError = new DataOperationResult("Validation");
        public DataOperationResult() { }
        /// <summary>
        /// Any ErrorCode marks an error, but only "Validation" attaches a message; other codes
        /// leave Message null.
        /// </summary>
        public DataOperationResult(string ErrorCode)
        {
            _haserror = true;
            if (ErrorCode == "Validation")
                _message = new DbErrorMessage("خطای اعتبار سنجی");
        }
        #region Properties
        [Description(""), Category("RALVIRA"), Browsable(true)]
        public bool HasError
        {
            get { return _haserror; }
            private set
            {
                _haserror = value;
            }
        }
        [Description(""), Browsable(true), Category("RALVIRA")]
        public DbErrorMessage Message
        {
            get { return _message; }
            // Assigning Message always sets HasError to true, even when the value is null.
            set
            {
                _haserror = true;
                _message = value;
            }
        } 
        #endregion
    }
}
