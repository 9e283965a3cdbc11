using System.Windows.Forms;

namespace BRIREVIA.UI.ControlLibrary
{
    /// <summary>
    /// The step by step wizard named by the step event handlers.
    /// </summary>
    public class WizardStepByStep : UserControl
    {
    }

    /// <summary>
    /// Passed to StepChanging handlers; it carries no details yet.
    /// </summary>
    public sealed class StepChangingEventArgs
    {
    }

    /// <summary>
    /// Passed to StepChanged handlers; it carries no details yet.
    /// </summary>
    public sealed class StepChangedEventArgs
    {
    }
}
