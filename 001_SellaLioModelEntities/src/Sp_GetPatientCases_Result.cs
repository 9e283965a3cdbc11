/*
 * Plain data holder for one patient case record that links user, clinic and admission, optional
 * doctor, hospital and diagnosis, and file and image links.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientCases_Result
    {
        public int id { get; set; }
        public string title { get; set; }
        public string date { get; set; }
        public int typeId { get; set; }
        public string typeTitle { get; set; }
        public string description { get; set; }
        public int userId { get; set; }
        /// <summary>
        /// doctorId, hospitalId and diagnosisId are nullable, while clinicId and admissionId are
        /// plain ints that read 0 when unset.
        /// </summary>
        public Nullable<int> doctorId { get; set; }
        public string doctorName { get; set; }
        public Nullable<int> hospitalId { get; set; }
        public int clinicId { get; set; }
        public string clinicTitle { get; set; }
        public Nullable<int> diagnosisId { get; set; }
        public int admissionId { get; set; }
        public string fileUrl { get; set; }
        public string ImageUrl { get; set; }
    }
}
