/*
 * Holds one medication history row tied to an admission: medication and usage code ids with their
 * titles, all as plain public properties.
 */
namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientDrugHistory_Result
    {
        public int id { get; set; }
        public int admissionId { get; set; }
        public int medicationCodeId { get; set; }
        public string medicationTitle { get; set; }
        public int usageCodeId { get; set; }
        public string usageTitle { get; set; }
    }
}
