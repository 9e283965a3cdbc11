/*
 * Stores the response data for a payment attempt as text and numeric fields, linked to an optional
 * transaction.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class tblPaymentResult
    {
        public long Id { get; set; }
        /// <summary>
        /// PaymentId is a nullable long with no navigation property, so the matching tblPayment row
        /// has to be loaded separately.
        /// </summary>
        public Nullable<long> PaymentId { get; set; }
        public string RefId { get; set; }
        public string ResCode { get; set; }
        public string ResMessage { get; set; }
        public Nullable<long> SaleOrderId { get; set; }
        public Nullable<long> SaleReferenceId { get; set; }
        public string CardHolderPAN { get; set; }
        public string CreditCardSaleResponseDetail { get; set; }
        public Nullable<System.DateTime> CreateDate { get; set; }
        /// <summary>
        /// TransactionId is nullable, so tblTransaction may be null.
        /// </summary>
        public Nullable<long> TransactionId { get; set; }
    
        public virtual tblTransaction tblTransaction { get; set; }
    }
}
