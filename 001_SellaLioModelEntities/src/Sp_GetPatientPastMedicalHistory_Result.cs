/*
 * Plain data holder for one past medical history entry tied to an admission, with condition code,
 * title, dates, duration and age.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientPastMedicalHistory_Result
    {
        public int id { get; set; }
        public int admissionId { get; set; }
        /// <summary>
        /// A plain int, unlike setDuration and setAge, so it reads 0 when unset.
        /// </summary>
        public int conditionCodeId { get; set; }
        public string conditionTitle { get; set; }
        public string setDateEn { get; set; }
        public string setDateFa { get; set; }
        public string description { get; set; }
        public Nullable<double> setDuration { get; set; }
        public Nullable<double> setAge { get; set; }
    }
}
