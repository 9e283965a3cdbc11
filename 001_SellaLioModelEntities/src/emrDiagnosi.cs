/*
 * A diagnosis for an admission. The diagnosis code, status code and severity ordinal are required
 * ints, so they read 0 until set, while the date and comment are optional. The two tblSepasCode
 * references are not tied to their codes by name.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class emrDiagnosi
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public int Diagnosis_CodeId { get; set; }
        public int Severity_OrdinId { get; set; }
        public int Status_CodeId { get; set; }
        public string Comment { get; set; }
        public Nullable<System.DateTime> DateEn { get; set; }
        public string DateFa { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        public virtual tblSepasCode tblSepasCode { get; set; }
        public virtual tblSepasCode tblSepasCode1 { get; set; }
        public virtual tblSepasOrdinal tblSepasOrdinal { get; set; }
    }
}
