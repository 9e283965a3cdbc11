/*
 * Holds one subject entry with its patient name, doctor, diagnosis, file and image links, and
 * clinic, as plain properties with no logic.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetSubjectDetails_Result
    {
        public int id { get; set; }
        public int subjectId { get; set; }
        public string title { get; set; }
        public string firstName { get; set; }
        public string lastName { get; set; }
        public string description { get; set; }
        public string date { get; set; }
        /// <summary>
        /// diagnosisId and doctorId are nullable, while userId and clinicId are plain ints that
        /// read 0 when unset.
        /// </summary>
        public Nullable<int> diagnosisId { get; set; }
        public Nullable<int> doctorId { get; set; }
        public string doctorName { get; set; }
        public string subjectDate { get; set; }
        public string fileUrl { get; set; }
        public string ImageUrl { get; set; }
        public int userId { get; set; }
        public int clinicId { get; set; }
        public string clinicTitle { get; set; }
    }
}
