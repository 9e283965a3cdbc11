/*
 * A follow-up plan for an admission, with type and next-encounter type codes and a next date kept
 * as a DateTime and a Persian string. NextEncounter is a nullable double whose unit is not stated
 * in the code.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class emrFollowupPlan
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public string Description { get; set; }
        public Nullable<double> NextEncounter { get; set; }
        public Nullable<System.DateTime> NextEncounterDateEn { get; set; }
        public string NextEncounterDateFa { get; set; }
        public Nullable<int> Type_CodeId { get; set; }
        public Nullable<int> NextEncounterType_CodeId { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        public virtual tblSepasCode tblSepasCode { get; set; }
    }
}
