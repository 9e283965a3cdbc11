/*
 * A service prescription under an admission, with category, intent, location and status codes,
 * issue and expiry dates in two forms, a doctor, a repeat count, and an owned set of
 * emrServicePrescriptionRow items.
 */
using System;
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public class emrServicePrescription
    {
        public emrServicePrescription()
        {
            // The row set starts empty, so lines can be added without a null check.
            this.emrServicePrescriptionRows = new HashSet<emrServicePrescriptionRow>();
        }
    
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public string HID { get; set; }
        public Nullable<int> Category_CodeId { get; set; }
        public Nullable<System.DateTime> ExpiryDateEn { get; set; }
        public string ExpiryDateFa { get; set; }
        public Nullable<int> Intent_CodeId { get; set; }
        public Nullable<System.DateTime> IssueDateEn { get; set; }
        public string IssueDateFa { get; set; }
        public Nullable<int> Location_CodeId { get; set; }
        public string Note { get; set; }
        public Nullable<int> DoctorId { get; set; }
        /// <summary>
        /// An int here, while emrMedicationPrescription uses a byte, so a value such as 300 fits
        /// here but not there.
        /// </summary>
        public Nullable<int> Repeats { get; set; }
        public Nullable<int> Status_CodeId { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        /// <summary>
        /// Four numbered tblSepasCode properties match the four code ids in count; the names don't
        /// show the pairing.
        /// </summary>
        public virtual tblSepasCode tblSepasCode { get; set; }
        public virtual tblSepasCode tblSepasCode1 { get; set; }
        public virtual tblSepasCode tblSepasCode2 { get; set; }
        public virtual tblSepasCode tblSepasCode3 { get; set; }
        public virtual ICollection<emrServicePrescriptionRow> emrServicePrescriptionRows { get; set; }
    }
}
