/*
 * Links a user to a default code through two nullable keys and an optional Type number, and keeps
 * a reference to each linked object.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class tblSepasCodeDefualt
    {
        public int Id { get; set; }
        public Nullable<int> Default_CodeId { get; set; }
        public Nullable<int> userId { get; set; }
        public Nullable<int> Type { get; set; }
    
        public virtual tblSepasCode tblSepasCode { get; set; }
        public virtual tblUser tblUser { get; set; }
    }
}
