/*
 * One adverse-reaction entry for an admission. The causative agent, the reaction and their
 * categories are coded ids, with a severity ordinal id and free text alongside. The four
 * tblSepasCode navigations share one type, and their numeric suffixes alone do not tie each one to
 * a particular _CodeId.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class emrAdverseReaction
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public Nullable<int> CausativeAgent_CodeId { get; set; }
        public Nullable<int> CausativeAgentCategory_CodeId { get; set; }
        public string Description { get; set; }
        public Nullable<int> Reaction_CodeId { get; set; }
        public Nullable<int> Severity_OrdinId { get; set; }
        public Nullable<int> ReactionCategory_CodeId { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        public virtual tblSepasCode tblSepasCode { get; set; }
        public virtual tblSepasCode tblSepasCode1 { get; set; }
        public virtual tblSepasCode tblSepasCode2 { get; set; }
        public virtual tblSepasCode tblSepasCode3 { get; set; }
    }
}
