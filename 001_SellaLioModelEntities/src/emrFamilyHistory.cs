/*
 * A family history entry for an admission: a coded condition, a coded related person, free text,
 * and IsCauseOfDeath, a nullable flag whose null value is distinct from false.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class emrFamilyHistory
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public Nullable<int> Condition_CodeId { get; set; }
        public string Description { get; set; }
        public Nullable<bool> IsCauseOfDeath { get; set; }
        public Nullable<int> RelatedPerson_CodeId { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        public virtual tblSepasCode tblSepasCode { get; set; }
        public virtual tblSepasCode tblSepasCode1 { get; set; }
    }
}
