/*
 * Holds one exam result summary with subject, type, diagnosis, patient identity fields, hospital
 * and doctor.
 */
namespace SellaLio.Model.Entities
{
    public class Sp_GetUserExamResultsByHospitalId_Result
    {
        /// <summary>
        /// Every id here is a plain int, so an unset id reads 0 rather than null.
        /// </summary>
        public int id { get; set; }
        public string subjectTitle { get; set; }
        public string subjectDate { get; set; }
        public int typeId { get; set; }
        public string typeTitle { get; set; }
        public int diagnosisId { get; set; }
        public string firstName { get; set; }
        public string lastName { get; set; }
        public string phoneNumber { get; set; }
        public string nationalCode { get; set; }
        public int hospitalId { get; set; }
        public int doctorId { get; set; }
        public string doctorFullName { get; set; }
    }
}
