using System;

namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One role row for a user. roleType is nullable, so callers must handle roles that have no
    /// type.
    /// </summary>
    public class Sp_GetUserRoles_Result
    {
        /// <summary>
        /// توضیحات نقش
        /// </summary>
        public string roleDescription { get; set; }

        /// <summary>
        /// شماره نقش
        /// </summary>
        public int roleId { get; set; }

        /// <summary>
        /// نام نقش
        /// </summary>
        public string roleName { get; set; }

        /// <summary>
        /// نوع نقش
        /// </summary>
        public Nullable<int> roleType { get; set; }
    }
}
