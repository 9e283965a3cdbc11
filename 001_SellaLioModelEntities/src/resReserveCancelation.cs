/*
 * Records the cancellation of one reservation, linked by ResTransactionId, with the date, the
 * reason and the user. Withdrawals and transactions tied to the cancellation are gathered in its
 * two sets.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Collections.Generic;
    
    public partial class resReserveCancelation
    {
        public resReserveCancelation()
        {
            // Both sets start empty, so related rows can be added to a new cancellation directly.
            this.resWithdrawals = new HashSet<resWithdrawal>();
            this.tblTransactions = new HashSet<tblTransaction>();
        }
    
        public long Id { get; set; }
        public long ResTransactionId { get; set; }
        public System.DateTime CreateDate { get; set; }
        public string Reason { get; set; }
        public int UserId { get; set; }
    
        public virtual resReserveInfoTransaction resReserveInfoTransaction { get; set; }
        public virtual ICollection<resWithdrawal> resWithdrawals { get; set; }
        public virtual ICollection<tblTransaction> tblTransactions { get; set; }
    }
}
