/*
 * Holds one file URL; EFileDicomDto carries a collection of these.
 */
namespace SellaLio.WCF.Models.DataContractModels
{
    public class DicomFile
    {
        public string UrlFile { get; set; }
    }
}
