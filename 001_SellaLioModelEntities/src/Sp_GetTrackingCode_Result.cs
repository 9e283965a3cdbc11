/*
 * Holds one payment record: paid price, credit amount, optional discount and coupon, tracking code
 * and flags, with no logic.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetTrackingCode_Result
    {
        public long Id { get; set; }
        public int UserId { get; set; }
        /// <summary>
        /// Id and the amounts are 64-bit; Discount and ResTransactionId are nullable, and nothing
        /// here checks the amounts against each other.
        /// </summary>
        public long PaidPrice { get; set; }
        public long CreditAmount { get; set; }
        public Nullable<long> Discount { get; set; }
        public Nullable<int> CouponId { get; set; }
        public System.DateTime CreateDate { get; set; }
        public Nullable<int> TypeId { get; set; }
        public Nullable<int> TerminalId { get; set; }
        public string TrackingCode { get; set; }
        public int ServiceTypeId { get; set; }
        public Nullable<long> ResTransactionId { get; set; }
        public bool CreditUsed { get; set; }
    }
}
