/*
 * Records a withdrawal amount tied to a reservation by ResTransactionId and to its cancellation by
 * CancelId, along with the creating user and the settlement fields.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class resWithdrawal
    {
        public int Id { get; set; }
        public long ResTransactionId { get; set; }
        public long CancelId { get; set; }
        public long Amount { get; set; }
        public System.DateTime CreateDate { get; set; }
        public int UserId { get; set; }
        /// <summary>
        /// IsSettled is required, while SettleDate and SettleUserId are nullable, so an unsettled
        /// row can leave them null.
        /// </summary>
        public bool IsSettled { get; set; }
        public Nullable<System.DateTime> SettleDate { get; set; }
        public Nullable<int> SettleUserId { get; set; }
        public string SettleDescription { get; set; }
    
        public virtual resReserveCancelation resReserveCancelation { get; set; }
        public virtual resReserveInfoTransaction resReserveInfoTransaction { get; set; }
    }
}
