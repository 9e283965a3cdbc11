namespace BRIREVIA.UI.ControlLibrary.Validator
{
    /// <summary>
    /// One entry of ValidationEventArgs.Result; it carries no details yet.
    /// </summary>
    public sealed class ValidationResult
    {
    }
}
