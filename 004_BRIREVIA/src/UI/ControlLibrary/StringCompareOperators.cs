/*
 * Declares six comparison operators for matching one string against another.
 */
namespace BRIREVIA.UI.ControlLibrary
{
    public enum StringCompareOperators
    {
        Equal,
        NotEqual,
        FullEqual,
        NotFunnEqual,
        Contains,
        NotContains
    }
}
