/*
 * A referral under an admission, with required type and reason codes, a required date in two
 * forms, and optional referred doctor and facility ids.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrReferralInfo
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public int ReferredType_CodeId { get; set; }
        public string Description { get; set; }
        public Nullable<int> RefferedProviderDoctorId { get; set; }
        public System.DateTime DateEn { get; set; }
        public string DateFa { get; set; }
        public int ReferredReason_CodeId { get; set; }
        public Nullable<int> RefferedFacility_HospitalId { get; set; }
    
        /// <summary>
        /// The only navigation property here; the admission, code and facility ids have none.
        /// </summary>
        public virtual tblDoctor tblDoctor { get; set; }
    }
}
