/*
 * Carries the shared verdict and a list of ValidationResult entries that MTextBoxValidator passes
 * to every Validate handler; it does not derive from EventArgs.
 */
using System.Collections.Generic;
using System.ComponentModel;

namespace BRIREVIA.UI.ControlLibrary.Validator
{
    public sealed class ValidationEventArgs
    {
        private bool _isvalid;
        private IList<ValidationResult> _result;
        public ValidationEventArgs(bool isvalid)
        {
            _isvalid = isvalid;
            // Starting with an empty list lets handlers add results without a null check, though
            // the setter may still replace the list.
            _result = new List<ValidationResult>();
        }

        #region Properties
        [Browsable(true)]
        [Category("RALVIRA")]
        [Description("")]
        public bool IsValid
        {
            get { return _isvalid; }
            set { _isvalid = value; }
        }
        [Browsable(true)]
        [Category("RALVIRA")]
        [Description("")]
        public IList<ValidationResult> Result
        {
            get { return _result; }
            set { _result = value; }
        }
        #endregion
    }
}
