/*
 * Plain data holder for one follow-up plan tied to an admission, with plan type, next encounter
 * type, and next encounter value and dates.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientFollowupPlans_Result
    {
        public int id { get; set; }
        public int admissionId { get; set; }
        public string description { get; set; }
        /// <summary>
        /// A nullable double held apart from the two date strings; nothing here keeps them
        /// consistent.
        /// </summary>
        public Nullable<double> nextEncounter { get; set; }
        public string nextEncounterDateEn { get; set; }
        public string NextEncounterDateFa { get; set; }
        public Nullable<int> typeCodeId { get; set; }
        public string typeTitle { get; set; }
        public Nullable<int> nextEncounterTypeCodeId { get; set; }
        public string nextEncounterTypeTitle { get; set; }
    }
}
