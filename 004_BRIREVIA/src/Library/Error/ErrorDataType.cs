namespace BRIREVIA.Library.Error
{
    /// <summary>
    /// Text : 0 , XML : 1
    /// </summary>
    public enum ErrorDataType { Text, XML };
}
