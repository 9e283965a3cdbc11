/*
 * Represents a role with an id, a name, a description and an optional type number, together with
 * the users that hold it in a HashSet that starts empty.
 */
using System;
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public partial class tblRole
    {
        public tblRole()
        {
            this.tblUsers = new HashSet<tblUser>();
        }
    
        public int roleId { get; set; }
        public string roleName { get; set; }
        public string roleDescription { get; set; }
        public Nullable<int> roleType { get; set; }
    
        public virtual ICollection<tblUser> tblUsers { get; set; }
    }
}
