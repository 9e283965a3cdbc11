/*
 * Runs, shows and clears every MTextBoxValidator that sits in the same container as this manager.
 * It walks Container.Components, matching on the exact type, and reaches IsValid and the message
 * methods by reflection. Container is set only once the manager has been added to one, so the
 * public methods need that step first.
 */
using System.ComponentModel;

namespace BRIREVIA.UI.ControlLibrary.Validator
{
    public class ValidatorManager : Component
    {
        #region Initialize
        private System.ComponentModel.IContainer components = null;
        public ValidatorManager()
        {
            InitializeComponent();
        }
        public ValidatorManager(IContainer container)
        {
            container.Add(this);
            InitializeComponent();
        }
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
        }
        #endregion

        //اجرای زیر مجموعه های کامپوننت
        private bool GetIsValidPropertyOf(Component validatorcomponent)
        {
            // Reading IsValid this way raises that validator's Validate event.
            return (bool)validatorcomponent.GetType().GetProperty("IsValid").GetValue(validatorcomponent, null);
        }
        /// <summary>
        /// The &amp;&amp; short-circuits: after the first failure, later validators of the series
        /// are not asked and their handlers do not run. If no validator matches, the result is
        /// true.
        /// </summary>
        public bool Validate(int series)
        {
            bool isvalid = true;
            foreach (Component component in Container.Components)
            {
                // Only exact MTextBoxValidator instances of the given series count; subclasses and
                // other components are skipped.
                if (component.GetType() == typeof(MTextBoxValidator) && ((MTextBoxValidator)component).Series == series)
                    isvalid = isvalid && GetIsValidPropertyOf(component);
            }
            return isvalid;
        }
        private void InvokeMethodOf(Component validatorcomponent, string methodname)
        {
            validatorcomponent.GetType().GetMethod(methodname).Invoke(validatorcomponent, null);
        }
        public void ShowValidationMessages()
        {
            foreach (Component component in Container.Components)
            {
                // IsValid is read again here, so handlers run anew, and failing validators of
                // every series show their message.
                if (component.GetType() == typeof(MTextBoxValidator) && GetIsValidPropertyOf(component) == false)
                    InvokeMethodOf(component, "ShowValidationMessage");
            }
        }
        /// <summary>
        /// Clears the message on every validator, whatever its series or current validity.
        /// </summary>
        public void ClearValidationMessages()
        {
            foreach (Component component in Container.Components)
            {
                if (component.GetType() == typeof(MTextBoxValidator))
                    InvokeMethodOf(component, "ClearValidationMessage");
            }
        }

    }
}
