/*
 * Has the same fifteen members, in the same order, as the national-code user row, with no logic.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetUserInfoByUsername_Result
    {
        public int userId { get; set; }
        public string nationalCode { get; set; }
        public string firstName { get; set; }
        public string lastName { get; set; }
        public string phoneNumber { get; set; }
        /// <summary>
        /// phoneConfirmed and confirmed are separate flags, and both read false when unset.
        /// </summary>
        public bool phoneConfirmed { get; set; }
        public string birthDay { get; set; }
        /// <summary>
        /// cityId is a plain int that reads 0 when unset, kept beside a cityTitle string.
        /// </summary>
        public int cityId { get; set; }
        public string cityTitle { get; set; }
        public Nullable<bool> userGender { get; set; }
        public string userImage { get; set; }
        public string bloodType { get; set; }
        public string registerDate { get; set; }
        public bool confirmed { get; set; }
        public string email { get; set; }
    }
}
