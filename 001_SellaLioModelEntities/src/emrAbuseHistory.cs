/*
 * A substance-use history entry linked to an admission through AdmissionId. Its start and quit
 * dates are each kept twice, as a nullable DateTime and a separate Persian string, and setting one
 * does not update the other.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class emrAbuseHistory
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public Nullable<int> AbuseDuration_CodeId { get; set; }
        public Nullable<double> AmountOfAbuse { get; set; }
        public Nullable<System.DateTime> QuitDateEn { get; set; }
        public string QuitDateFa { get; set; }
        public Nullable<System.DateTime> StartDateEn { get; set; }
        public string StartDateFa { get; set; }
        public Nullable<int> SubstanceType_CodeId { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        public virtual tblSepasCode tblSepasCode { get; set; }
        public virtual tblSepasCode tblSepasCode1 { get; set; }
    }
}
