/*
 * Group with optional hospital and diagnosis links and scheduling fields.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class tblGroup
    {
        public int Id { get; set; }
        public string Title { get; set; }
        /// <summary>
        /// DayCount and SendTime are both nullable, so either may be missing on a group.
        /// </summary>
        public Nullable<int> DayCount { get; set; }
        public Nullable<System.TimeSpan> SendTime { get; set; }
        public string Description { get; set; }
        public Nullable<int> HospitalId { get; set; }
        public Nullable<int> DiagnosisId { get; set; }
    
        public virtual tblDiagnosi tblDiagnosi { get; set; }
        public virtual tblHospital tblHospital { get; set; }
    }
}
