/*
 * Plain data holder for one chief complaint tied to an admission, with an optional symptom code
 * and title.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientChiefComplaints_Result
    {
        public int id { get; set; }
        public int admissionId { get; set; }
        public string description { get; set; }
        public Nullable<int> symptomsCodeId { get; set; }
        public string symptomsTitle { get; set; }
        /// <summary>
        /// The set date is held twice, as the setDateEn and setDateFa strings.
        /// </summary>
        public string setDateEn { get; set; }
        public string setDateFa { get; set; }
    }
}
