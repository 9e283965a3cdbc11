/*
 * Describes an imaging prescription that belongs to an admission and owns a set of
 * emrImagingPrescriptionRow items, with issue and expiry dates each kept as a DateTime and as a
 * separate string.
 */
using System;
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public class emrImagingPrescription
    {
        public emrImagingPrescription()
        {
            // Starts the rows as an empty set so items can be added at once; the set compares by
            // reference, so the same row object added twice is kept once.
            this.emrImagingPrescriptionRows = new HashSet<emrImagingPrescriptionRow>();
        }
    
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public string HID { get; set; }
        public Nullable<System.DateTime> ExpiryDateEn { get; set; }
        public string ExpiryDateFa { get; set; }
        public Nullable<System.DateTime> IssueDateEn { get; set; }
        public string IssueDateFa { get; set; }
        public string Note { get; set; }
        public Nullable<int> DoctorId { get; set; }
        public Nullable<int> Priority_CodeId { get; set; }
        public Nullable<int> Status_CodeId { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        /// <summary>
        /// Nothing here ties tblSepasCode or tblSepasCode1 to Priority_CodeId or Status_CodeId; the
        /// names alone don't show the pairing.
        /// </summary>
        public virtual tblSepasCode tblSepasCode { get; set; }
        public virtual tblSepasCode tblSepasCode1 { get; set; }
        public virtual ICollection<emrImagingPrescriptionRow> emrImagingPrescriptionRows { get; set; }
    }
}
