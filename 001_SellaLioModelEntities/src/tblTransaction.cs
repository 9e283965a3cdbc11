/*
 * Records one money movement for a user, including the paid price, credit amount, optional
 * discount and coupon, time, terminal, tracking code and service type. Amounts are whole long
 * values with no fraction part, and a null Discount is not the same as a discount of 0. The
 * constructor starts the payment, payment result and reservation cancellation sets empty. The
 * reserve info, service type and transaction type are single references that stay null until they
 * are assigned.
 */
using System;
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public partial class tblTransaction
    {
        public tblTransaction()
        {
            this.tblPayments = new HashSet<tblPayment>();
            this.tblPaymentResults = new HashSet<tblPaymentResult>();
            this.resReserveCancelations = new HashSet<resReserveCancelation>();
        }
    
        public long Id { get; set; }
        public int UserId { get; set; }
        public long PaidPrice { get; set; }
        public long CreditAmount { get; set; }
        public Nullable<long> Discount { get; set; }
        public Nullable<int> CouponId { get; set; }
        public System.DateTime CreateDate { get; set; }
        public Nullable<int> TypeId { get; set; }
        public Nullable<int> TerminalId { get; set; }
        public string TrackingCode { get; set; }
        /// <summary>
        /// ServiceTypeId is a non-nullable int, so every transaction carries a service type value
        /// (0 if never set), unlike the nullable TypeId.
        /// </summary>
        public int ServiceTypeId { get; set; }
        public Nullable<long> ResTransactionId { get; set; }
        /// <summary>
        /// CreditUsed is a plain bool, so a new transaction reads false until it is set.
        /// </summary>
        public bool CreditUsed { get; set; }
        public Nullable<int> ClinicId { get; set; }
        public Nullable<System.DateTime> UpdateAmoutDate { get; set; }
        /// <summary>
        /// PaidZeroAmount has three states, and null is not treated as false unless the reading
        /// code does so.
        /// </summary>
        public Nullable<bool> PaidZeroAmount { get; set; }
        public Nullable<System.DateTime> OldCreateDate { get; set; }
    
        public virtual resReserveInfoTransaction resReserveInfoTransaction { get; set; }
        public virtual ICollection<tblPayment> tblPayments { get; set; }
        public virtual ICollection<tblPaymentResult> tblPaymentResults { get; set; }
        public virtual tblServiceType tblServiceType { get; set; }
        public virtual tblTransactionType tblTransactionType { get; set; }
        public virtual ICollection<resReserveCancelation> resReserveCancelations { get; set; }
    }
}
