/*
 * Holds a titled text with a description, optionally tied to a user and a Type number, and keeps a
 * reference to that user.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class tblTextConst
    {
        public int Id { get; set; }
        public string Title { get; set; }
        public string Description { get; set; }
        public Nullable<int> userId { get; set; }
        public Nullable<int> Type { get; set; }
    
        public virtual tblUser tblUser { get; set; }
    }
}
