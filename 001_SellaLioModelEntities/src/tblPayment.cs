/*
 * Payment row tied to a required transaction, with amount, paid flag, date and commission fields
 * kept as longs.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class tblPayment
    {
        public long Id { get; set; }
        public long TransactionId { get; set; }
        public long Amount { get; set; }
        public bool IsPaid { get; set; }
        public System.DateTime PaymentDate { get; set; }
        public long Commission { get; set; }
        public string GId { get; set; }
        /// <summary>
        /// Both the manual-change flag and the second commission are nullable, so older or plain
        /// payments may leave them unset.
        /// </summary>
        public Nullable<bool> ChnagedAmountManually { get; set; }
        public Nullable<long> CommissionSecond { get; set; }
    
        public virtual tblTransaction tblTransaction { get; set; }
    }
}
