/*
 * Plain data holder for one exam result row: a coded test with value, unit and reference value,
 * plus doctor, subject and clinic details.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientClinicExamResults_Result
    {
        public int id { get; set; }
        public string code { get; set; }
        public string name { get; set; }
        /// <summary>
        /// value, unit and referenceValue are all strings, so this class does no numeric comparison
        /// or range check.
        /// </summary>
        public string value { get; set; }
        public string unit { get; set; }
        public string referenceValue { get; set; }
        public int typeId { get; set; }
        public string typeTitle { get; set; }
        public string description { get; set; }
        public Nullable<int> doctorId { get; set; }
        public string doctorName { get; set; }
        public string subjectDate { get; set; }
        public int subjectId { get; set; }
        public int userId { get; set; }
        public int clinicId { get; set; }
        public string clinicTitle { get; set; }
    }
}
