/*
 * Row shape for a clinical finding: the finding and description, with age, duration, set date and
 * time, and severity.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class SP_EMR_GetClinicalFindingGeneral_Result
    {
        public string Description { get; set; }
        public string Finding { get; set; }
        public int Id { get; set; }
        public Nullable<double> SetAge { get; set; }
        public string SetDateFa { get; set; }
        public string time { get; set; }
        public Nullable<double> SetDuration { get; set; }
        /// <summary>
        /// Severity_OrdinId may be null, while Severity is a non-nullable int.
        /// </summary>
        public Nullable<int> Severity_OrdinId { get; set; }
        public int Severity { get; set; }
    }
}
