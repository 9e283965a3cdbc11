/*
 * Plain data holder for one group record, with public get/set properties and no logic.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetHospitalGroups_Result
    {
        public int Id { get; set; }
        public string Title { get; set; }
        public Nullable<int> DayCount { get; set; }
        /// <summary>
        /// Nullable TimeSpan, so null means no send time rather than midnight (TimeSpan.Zero).
        /// </summary>
        public Nullable<System.TimeSpan> SendTime { get; set; }
        public string Description { get; set; }
        public Nullable<int> HospitalId { get; set; }
        public Nullable<int> DiagnosisId { get; set; }
    }
}
