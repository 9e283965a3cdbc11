/*
 * Describes a lab request under an admission, with an optional specimen id, code and date, and a
 * specimen type code that links to tblSepasCode.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrLabRequest
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public Nullable<int> SpecimenId { get; set; }
        public string SpecimenCode { get; set; }
        public Nullable<System.DateTime> SpecimenDateEn { get; set; }
        public string SpecimenDateFa { get; set; }
        public Nullable<int> SpecimenType_CodeId { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        public virtual tblSepasCode tblSepasCode { get; set; }
    }
}
