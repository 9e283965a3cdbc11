/*
 * Plain data holder for one referral tied to an admission, with referral type and reason codes and
 * titles, optional doctor and hospital ids, and En and Fa date strings.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientReferralInfo_Result
    {
        public int id { get; set; }
        public int admissionId { get; set; }
        public int referredTypeCodeId { get; set; }
        public string referredTypeTitle { get; set; }
        public string description { get; set; }
        public Nullable<int> doctorId { get; set; }
        public string dateEn { get; set; }
        public string dateFa { get; set; }
        public int referredReasonCodeId { get; set; }
        public string referredReasonTitle { get; set; }
        public Nullable<int> hospitalId { get; set; }
    }
}
