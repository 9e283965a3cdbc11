/*
 * Holds one user's personal details, keyed by profileId and tied to an account through userId and
 * the tblUser reference.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class tblUserProfile
    {
        public int profileId { get; set; }
        public string firstName { get; set; }
        public string lastName { get; set; }
        public string phoneNumber { get; set; }
        public int userId { get; set; }
        public string userImage { get; set; }
        public string userCity { get; set; }
        public string userProvince { get; set; }
        /// <summary>
        /// userGender is bool?, so null stays distinct from false; birthDay is text with no
        /// enforced format.
        /// </summary>
        public Nullable<bool> userGender { get; set; }
        public string birthDay { get; set; }
        public string BloodType { get; set; }
        /// <summary>
        /// MobileConfirmed and TypeId are non-nullable, so a new instance starts at false and 0.
        /// </summary>
        public bool MobileConfirmed { get; set; }
        public Nullable<int> CityId { get; set; }
        public string Location { get; set; }
        public int TypeId { get; set; }
        public string Phone_bk { get; set; }
        public Nullable<int> LastInsuranceId { get; set; }
        public string ReferralCode { get; set; }
    
        public virtual tblUser tblUser { get; set; }
    }
}
