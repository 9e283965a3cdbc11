/*
 * Describes a service type with a title, an icon and an active flag, and keeps the transactions of
 * that type in a set that starts empty. IsActive reads false on a new object.
 */
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public partial class tblServiceType
    {
        public tblServiceType()
        {
            this.tblTransactions = new HashSet<tblTransaction>();
        }
    
        public int Id { get; set; }
        public string Title { get; set; }
        public string Icon { get; set; }
        public bool IsActive { get; set; }
    
        public virtual ICollection<tblTransaction> tblTransactions { get; set; }
    }
}
