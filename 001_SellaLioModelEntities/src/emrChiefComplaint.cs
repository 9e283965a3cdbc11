/*
 * A complaint entry for an admission, with an optional coded symptom and free text. The optional
 * set date is kept both as a DateTime and as a separate Persian string.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class emrChiefComplaint
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public string Description { get; set; }
        public Nullable<int> Symptoms_CodeId { get; set; }
        public Nullable<System.DateTime> SetDateEn { get; set; }
        public string SetDateFa { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        public virtual tblSepasCode tblSepasCode { get; set; }
    }
}
