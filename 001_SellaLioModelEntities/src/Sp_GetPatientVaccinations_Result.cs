/*
 * Carries one vaccination entry as settable properties with no behavior. The nullable code ids
 * allow a missing code, and each id sits beside its own title string.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetPatientVaccinations_Result
    {
        public int id { get; set; }
        public int admissionId { get; set; }
        public string description { get; set; }
        public Nullable<int> planCourseCodeId { get; set; }
        public string courseCodeTitle { get; set; }
        public Nullable<int> vaccinationPlanCodeId { get; set; }
        public string vaccinationPlanTitle { get; set; }
        public Nullable<int> vaccineCodeId { get; set; }
        public string vaccineTitle { get; set; }
        /// <summary>
        /// Dates are stored as strings and are not parsed here.
        /// </summary>
        public string injectionDateEn { get; set; }
        public string injectionDateFa { get; set; }
    }
}
