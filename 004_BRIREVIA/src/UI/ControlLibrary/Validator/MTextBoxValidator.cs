/*
 * A component that asks its own Validate handlers whether an MTextBox holds acceptable input, and
 * shows or clears a message for it through an ErrorProvider. It holds no rules itself. Series
 * groups validators so ValidatorManager can check one group at a time. ControlToValidate and
 * ErrorProvider must be set before the message methods run.
 */
using System.ComponentModel;
using System.Windows.Forms;
using BRIREVIA.UI.ControlLibrary.BasicControl;

namespace BRIREVIA.UI.ControlLibrary.Validator
{
    [DefaultEvent("Validate")]
    public class MTextBoxValidator : Component
    {
        public event ValidationEventHandler Validate;

        #region Designer
        private int _series;
        private MTextBox _controltovalidate;
        private string _validationmessage;
        private ErrorProvider _errorprovider;
        #endregion

        #region Initilize
        private System.ComponentModel.IContainer components = null;
        public MTextBoxValidator()
        {
            InitializeComponent();
        }
        public MTextBoxValidator(IContainer container)
        {
            container.Add(this);
            InitializeComponent();
        }
        #endregion
        #region Properties
        [Browsable(true)]
        [Category("RALVIRA")]
        [Description("")]
        public int Series
        {
            get { return _series; }
            set{
                _series = value;
            }
        }
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public MTextBox ControlToValidate
        {
            get { return _controltovalidate; }
            set { _controltovalidate = value; }
        }
        [Description("")]
        [Category("RALVIRA")]
        [Browsable(true)]
        public string ValidationMessage
        {
            get { return _validationmessage; }
            set { _validationmessage = value; }
        }
        [Browsable(true)]
        [Category("RALVIRA")]
        [Description("")]
        public ErrorProvider ErrorProvider
        {
            get { return _errorprovider; }
            set { _errorprovider = value; }
        }
        /// <summary>
        /// Each read raises Validate again with arguments that start valid. All handlers share
        /// those arguments, so the last value written wins, and with no handler attached the answer
        /// is true.
        /// </summary>
        public bool IsValid
        {
            get
            {
                ValidationEventArgs e = new ValidationEventArgs(true);
                if (Validate != null)
                    Validate(this, e);
                return e.IsValid;
            }
        }
        public void ShowValidationMessage() 
        {
            // Throws NullReferenceException if ErrorProvider is unset.
            _errorprovider.SetError(_controltovalidate, ValidationMessage);
        }
        public void ClearValidationMessage() 
        {
            // Clear removes every error this ErrorProvider shows, so validators that share one
            // provider clear each other's messages.
            _errorprovider.Clear();
        }
        #endregion
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// There is nothing to build here, so components stays null and Dispose only runs the base.
        /// </summary>
        private void InitializeComponent()
        {
        }
    }
}
