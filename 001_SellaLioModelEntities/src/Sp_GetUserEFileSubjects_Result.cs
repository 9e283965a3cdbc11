/*
 * Holds one subject with its type, doctor, diagnosis, description and dates as plain properties
 * with no logic.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetUserEFileSubjects_Result
    {
        public int id { get; set; }
        public string subjectTitle { get; set; }
        public int subjectTypeId { get; set; }
        public string subjectTypeTitle { get; set; }
        public string subjectDate { get; set; }
        public Nullable<int> doctorId { get; set; }
        public string doctorFullName { get; set; }
        public int diagnosisId { get; set; }
        public string diagnosisTitle { get; set; }
        public string description { get; set; }
        /// <summary>
        /// dateEn and dateFa are separate strings beside subjectDate; nothing keeps them in step.
        /// </summary>
        public string dateEn { get; set; }
        public string dateFa { get; set; }
        /// <summary>
        /// userId and hospitalId are nullable.
        /// </summary>
        public Nullable<int> userId { get; set; }
        public Nullable<int> hospitalId { get; set; }
    }
}
