/*
 * Plain data holder for one clinical finding tied to an admission, with optional finding code,
 * severity, age and duration.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientClinicalFindings_Result
    {
        public int id { get; set; }
        public int admissionId { get; set; }
        public string setDateEn { get; set; }
        public string setDateFa { get; set; }
        public string description { get; set; }
        public Nullable<int> findingCodeId { get; set; }
        public string findingTitle { get; set; }
        public Nullable<int> severityOrdinId { get; set; }
        public Nullable<int> severityTitle { get; set; }
        /// <summary>
        /// setAge and setDuration are nullable doubles: fractional values fit, and null marks an
        /// absent one.
        /// </summary>
        public Nullable<double> setAge { get; set; }
        public Nullable<double> setDuration { get; set; }
    }
}
