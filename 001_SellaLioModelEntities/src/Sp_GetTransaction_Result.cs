/*
 * Holds one transaction with payer, paid and site-share amounts, a date both as a string and as an
 * optional DateTime, type, terminal, bank and service type.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetTransaction_Result
    {
        public long id { get; set; }
        public int userId { get; set; }
        public int clinicId { get; set; }
        public bool cumulativePayment { get; set; }
        public long siteShareAmount { get; set; }
        public int accountDepositId { get; set; }
        public string payerId { get; set; }
        public long paidAmount { get; set; }
        /// <summary>
        /// date and createDate are set separately; nothing keeps the string and the DateTime in
        /// agreement.
        /// </summary>
        public string date { get; set; }
        public Nullable<System.DateTime> createDate { get; set; }
        public Nullable<int> typeId { get; set; }
        public string typeTitle { get; set; }
        public Nullable<int> terminalId { get; set; }
        public string bankName { get; set; }
        public string trackingNumber { get; set; }
        public int serviceTypeId { get; set; }
        public string serviceTypeTitle { get; set; }
        /// <summary>
        /// resTransactionId is a plain long here and reads 0 when unset.
        /// </summary>
        public long resTransactionId { get; set; }
    }
}
