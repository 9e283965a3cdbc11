/*
 * Names a transaction type and carries two independent flags, AddCredit and RemoveCredit, which
 * are both false on a new object, and keeps its transactions in a set that starts empty.
 */
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public partial class tblTransactionType
    {
        public tblTransactionType()
        {
            this.tblTransactions = new HashSet<tblTransaction>();
        }
    
        public int Id { get; set; }
        public string Title { get; set; }
        public bool AddCredit { get; set; }
        public bool RemoveCredit { get; set; }
    
        public virtual ICollection<tblTransaction> tblTransactions { get; set; }
    }
}
