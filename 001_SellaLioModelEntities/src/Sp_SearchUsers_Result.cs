/*
 * Carries one user row from a search, with identity, contact, city and role fields. It performs no
 * work itself.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Data.Entity.Core.Objects;

    public class Sp_SearchUsers_Result
    {
        public Nullable<bool> userGender { get; set; }
        /// <summary>
        /// RowNum is nullable while userId is not, so a row can carry a user without a row number.
        /// </summary>
        public Nullable<long> RowNum { get; set; }
        public int userId { get; set; }
        public string username { get; set; }
        public string nationalCode { get; set; }
        public string firstName { get; set; }
        public string lastName { get; set; }
        public string phoneNumber { get; set; }
        public bool phoneConfirmed { get; set; }
        public string birthDate { get; set; }
        public int cityId { get; set; }
        public string cityTitle { get; set; }
        public string userImage { get; set; }
        public string registerDate { get; set; }
        public bool confirmed { get; set; }
        public string email { get; set; }
        /// <summary>
        /// Role ids and role names come as single strings rather than collections, so any per-role
        /// handling has to be done by the caller.
        /// </summary>
        public string roleIds { get; set; }
        public string roleNames { get; set; }
    }
}
