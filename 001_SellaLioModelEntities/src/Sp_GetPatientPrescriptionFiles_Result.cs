/*
 * Holds one prescription file entry tied to an admission: En and Fa date strings, a file link and
 * a description.
 */
namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientPrescriptionFiles_Result
    {
        public int id { get; set; }
        public int admissionId { get; set; }
        public string dateEn { get; set; }
        public string dateFa { get; set; }
        public string fileUrl { get; set; }
        public string description { get; set; }
    }
}
