/*
 * Holds one exam result line, with code, name, value, unit and reference value as strings, plus
 * its type, doctor, subject and clinic.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetSubjectExamResults_Result
    {
        public int id { get; set; }
        public string code { get; set; }
        public string name { get; set; }
        /// <summary>
        /// value and referenceValue are strings, so any numeric comparison needs parsing by the
        /// caller.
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
