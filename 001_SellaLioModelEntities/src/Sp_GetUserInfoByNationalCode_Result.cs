/*
 * Holds one user's identity and profile: national code, names, phone with confirmation flag, city,
 * gender, image, blood type, register date and email.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetUserInfoByNationalCode_Result
    {
        public int userId { get; set; }
        public string nationalCode { get; set; }
        public string firstName { get; set; }
        public string lastName { get; set; }
        public string phoneNumber { get; set; }
        public bool phoneConfirmed { get; set; }
        public string birthDay { get; set; }
        public int cityId { get; set; }
        public string cityTitle { get; set; }
        /// <summary>
        /// userGender is nullable, a third state beside true and false; birthDay and registerDate
        /// are strings.
        /// </summary>
        public Nullable<bool> userGender { get; set; }
        public string userImage { get; set; }
        public string bloodType { get; set; }
        public string registerDate { get; set; }
        public bool confirmed { get; set; }
        public string email { get; set; }
    }
}
