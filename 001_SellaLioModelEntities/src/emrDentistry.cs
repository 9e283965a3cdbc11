/*
 * A dental record header that owns emrDentistryRow lines, with an optional admission, doctor,
 * description and expiry date. AdmissionId is nullable here, unlike in emrDiagnosi or
 * emrDrugHistory. The constructor starts the row set empty.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Collections.Generic;
    
    public partial class emrDentistry
    {
        public emrDentistry()
        {
            this.emrDentistryRows = new HashSet<emrDentistryRow>();
        }
    
        public int Id { get; set; }
        public Nullable<int> AdmissionId { get; set; }
        public Nullable<int> DoctorId { get; set; }
        public string Description { get; set; }
        public Nullable<System.DateTime> ExpiryDateEn { get; set; }
        public string ExpiryDateFa { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        public virtual ICollection<emrDentistryRow> emrDentistryRows { get; set; }
    }
}
