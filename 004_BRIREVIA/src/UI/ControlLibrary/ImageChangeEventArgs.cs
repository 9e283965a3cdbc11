namespace BRIREVIA.UI.ControlLibrary
{
    /// <summary>
    /// Passed to image changing and removing handlers; it carries no details yet.
    /// </summary>
    public sealed class ImageChangeEventArgs
    {
    }
}
