/*
 * Two file kinds; pdf has underlying value 0 and png 1.
 */
namespace SellaLio.WCF.Models
{
    public enum FileType
    {
        pdf,
        png
    }
}
