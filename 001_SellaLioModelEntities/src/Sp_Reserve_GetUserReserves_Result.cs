/*
 * Lists one reservation of a user: the patient and insurance, doctor, city, reserve type, shift,
 * clinic, date and tracking code, then the transaction, payment and appointment ids, status,
 * ticket, payment figures and cancellation details. Only clinicId and rn are nullable. Every other
 * number reads 0 when unset, so cancelId being 0 cannot be told apart from an unset cancelId.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_GetUserReserves_Result
    {
        public long id { get; set; }
        public int userId { get; set; }
        public string nationalCode { get; set; }
        public string firstName { get; set; }
        public string lastName { get; set; }
        public string fatherName { get; set; }
        public string phoneNumber { get; set; }
        public string disease { get; set; }
        public int insuranceId { get; set; }
        public string insuranceTitle { get; set; }
        public string insuranceNumber { get; set; }
        public int doctorId { get; set; }
        public string doctorFullName { get; set; }
        public int cityId { get; set; }
        public string cityTitle { get; set; }
        public int reserveTypeId { get; set; }
        public string reserveTypeTitle { get; set; }
        public int shiftId { get; set; }
        public Nullable<int> clinicId { get; set; }
        public string clinicTitle { get; set; }
        public byte weekdayId { get; set; }
        /// <summary>
        /// reserveDate and date are separate strings, and nothing here keeps them consistent.
        /// </summary>
        public string reserveDate { get; set; }
        public string date { get; set; }
        public string trackingCode { get; set; }
        /// <summary>
        /// An int rather than a bool, so callers must choose which values count as true; nothing
        /// here limits it to 0 or 1.
        /// </summary>
        public int cancelable { get; set; }
        /// <summary>
        /// Nullable long that reads null when unset.
        /// </summary>
        public Nullable<long> rn { get; set; }
        public long transactionId { get; set; }
        public long paymentId { get; set; }
        public long appointmentId { get; set; }
        public int statusId { get; set; }
        public string statusTitle { get; set; }
        public int ticketNumber { get; set; }
        public string appointmentTrackingNumber { get; set; }
        public bool isPaid { get; set; }
        /// <summary>
        /// paidPrice is a long, so a value of 0 gives no way to tell unpaid from unset; isPaid
        /// above is a separate flag.
        /// </summary>
        public long paidPrice { get; set; }
        public string paymentRefId { get; set; }
        public long cancelId { get; set; }
        public string cancelReason { get; set; }
        public string cancelDate { get; set; }
        public int cancelUserId { get; set; }
        public string canceledBy { get; set; }
        public long cancelTransactionId { get; set; }
    }
}
