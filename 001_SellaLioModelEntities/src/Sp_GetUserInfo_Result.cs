/*
 * Holds one user profile with names, phone, image, city and province, gender, birthday, blood
 * type, mobile confirmation, location and type id.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetUserInfo_Result
    {
        public int profileId { get; set; }
        public string firstName { get; set; }
        public string lastName { get; set; }
        public string phoneNumber { get; set; }
        public int userId { get; set; }
        public string userImage { get; set; }
        public string userCity { get; set; }
        public string userProvince { get; set; }
        public Nullable<bool> userGender { get; set; }
        public string birthDay { get; set; }
        public string BloodType { get; set; }
        public bool MobileConfirmed { get; set; }
        /// <summary>
        /// CityId is nullable, while profileId, userId and TypeId are plain ints.
        /// </summary>
        public Nullable<int> CityId { get; set; }
        public string Location { get; set; }
        public int TypeId { get; set; }
    }
}
