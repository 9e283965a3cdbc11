/*
 * A performed action for an admission: a coded name, free text, and the time taken as a value plus
 * a coded unit. The start and end are each stored as a DateTime and a Persian string.
 * TimeTaken_Value is Nullable<float>, so it keeps only about seven significant digits.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class emrGeneralActionReport
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public string ActionDescription { get; set; }
        public Nullable<int> ActionName_CodeId { get; set; }
        public Nullable<int> TimeTakenUnit_CodeId { get; set; }
        public Nullable<float> TimeTaken_Value { get; set; }
        public Nullable<System.DateTime> EndDateEn { get; set; }
        public string EndDateFa { get; set; }
        public Nullable<System.DateTime> StartDateEn { get; set; }
        public string StartDateFa { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        public virtual tblSepasCode tblSepasCode { get; set; }
        public virtual tblSepasCode tblSepasCode1 { get; set; }
    }
}
