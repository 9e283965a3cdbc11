/*
 * Plain data holder for one family history row tied to an admission, with optional condition and
 * related-person codes and titles.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientFamilyHistory_Result
    {
        public int id { get; set; }
        public int admissionId { get; set; }
        public Nullable<int> conditionCodeId { get; set; }
        public string conditionTitle { get; set; }
        public string description { get; set; }
        /// <summary>
        /// Nullable bool: true, false, or null when not given.
        /// </summary>
        public Nullable<bool> isCauseOfDeath { get; set; }
        public Nullable<int> relatedPersonCodeId { get; set; }
        public string relatedPersonTitle { get; set; }
    }
}
