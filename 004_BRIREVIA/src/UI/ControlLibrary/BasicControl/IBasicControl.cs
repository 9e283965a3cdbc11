/*
 * Declares the internal validation contract for a control: a validity check returning event args,
 * a caption, and error display and clearing.
 */
using BRIREVIA.UI.ControlLibrary.Validator;

namespace BRIREVIA.UI.ControlLibrary.BasicControl
{
    internal interface IBasicControl
    {
        ValidationEventArgs IsValid();

        string ValidationCaption { get; set; }

        CustomValidationManager CustomValidationManager { get; set; }

        void ShowValidationError(string validationformattedmessage);

        void ClearValidationError();
    }
}
