/*
 * Gives the full detail of one reservation: the patient and insurance, doctor and clinic, reserve
 * type, shift and date, the transaction, payment and appointment ids, status, payment figures, and
 * cancellation and refund data. The transaction, payment, cancel and refund ids are all plain
 * longs, so a reader cannot tell an absent cancellation or refund from an id of 0. Dates are
 * strings with no parsing here.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_GetReserveInfo_Result
    {
        public long id { get; set; }
        public int userId { get; set; }
        public string nationalCode { get; set; }
        public string insuranceDate { get; set; }
        public bool isCheckInsurance { get; set; }
        public Nullable<long> Cost { get; set; }
        public string firstName { get; set; }
        public string lastName { get; set; }
        public string fatherName { get; set; }
        public string phoneNumber { get; set; }
        public string disease { get; set; }
        public int insuranceId { get; set; }
        public string insuranceTitle { get; set; }
        public string insuranceNumber { get; set; }
        /// <summary>
        /// doctorId is a plain int here, unlike the nullable doctorId in the by-appointment result.
        /// </summary>
        public int doctorId { get; set; }
        public string doctorFullName { get; set; }
        public string doctorateNumber { get; set; }
        public Nullable<int> clinicId { get; set; }
        public string clinicTitle { get; set; }
        public int cityId { get; set; }
        public string cityTitle { get; set; }
        public int reserveTypeId { get; set; }
        public string reserveTypeTitle { get; set; }
        public int shiftId { get; set; }
        /// <summary>
        /// A byte, so the range is 0 to 255.
        /// </summary>
        public byte weekdayId { get; set; }
        public string referalId { get; set; }
        public string reserveDate { get; set; }
        public long transactionId { get; set; }
        public long paymentId { get; set; }
        public long appointmentId { get; set; }
        public int statusId { get; set; }
        public string statusTitle { get; set; }
        public string appointmentTrackingNumber { get; set; }
        public string trackingCode { get; set; }
        /// <summary>
        /// creditUsed can be null but paidPrice is a plain long; adding them with `creditUsed +
        /// paidPrice` yields a nullable long that is null whenever creditUsed is null.
        /// </summary>
        public Nullable<long> creditUsed { get; set; }
        public long paidPrice { get; set; }
        public bool isPaid { get; set; }
        public string paymentRefId { get; set; }
        /// <summary>
        /// From here on, the cancel and refund ids are plain longs and cancelUserId is a plain int,
        /// so each reads 0 when unset.
        /// </summary>
        public long cancelId { get; set; }
        public string cancelReason { get; set; }
        public string cancelDate { get; set; }
        public int cancelUserId { get; set; }
        public string canceledBy { get; set; }
        public long cancelTransactionId { get; set; }
        public long refundTransactionId { get; set; }
        public string refundDescription { get; set; }
        public long refundId { get; set; }
    }
}
