/*
 * Carries one workout entry as settable properties with no logic.
 */
namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientWorkouts_Result
    {
        public int id { get; set; }
        public int admissionId { get; set; }
        public string title { get; set; }
        public string description { get; set; }
        /// <summary>
        /// All dates, including createDate, are plain strings; nothing checks that the end date
        /// follows the start.
        /// </summary>
        public string startDateEn { get; set; }
        public string startDateFa { get; set; }
        public string endDateEn { get; set; }
        public string endDateFa { get; set; }
        public string createDate { get; set; }
    }
}
