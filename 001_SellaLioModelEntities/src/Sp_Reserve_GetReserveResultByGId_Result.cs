/*
 * Carries the same reservation-result shape as Sp_Reserve_GetPaymentReserveResult_Result, with a
 * few nullability and casing differences. isCheckInsurance is a plain bool, while doctorId,
 * SpecialtyId and ticketNumber are nullable. Because of these differences, values cannot be
 * assigned member-for-member between the two classes without null handling and explicit mapping.
 * All dates and times are strings.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_GetReserveResultByGId_Result
    {
        public long paymentId { get; set; }
        public long transactionId { get; set; }
        public long resTransactionId { get; set; }
        public string insuranceTitle { get; set; }
        public string insuranceNumber { get; set; }
        public string insuranceDate { get; set; }
        /// <summary>
        /// A plain bool, unlike the nullable flag of the same name in the payment result, so an
        /// unset value reads false.
        /// </summary>
        public bool isCheckInsurance { get; set; }
        public Nullable<long> Cost { get; set; }
        public long amount { get; set; }
        public bool isPaid { get; set; }
        public string trackingCode { get; set; }
        public int shiftId { get; set; }
        public string shiftTitle { get; set; }
        public string printNote { get; set; }
        public int doctorWorktimeId { get; set; }
        public string worktimeFrom { get; set; }
        public string worktimeTo { get; set; }
        public string workTimeDescription { get; set; }
        public Nullable<int> clinicId { get; set; }
        public string clinicName { get; set; }
        public string clinicImage { get; set; }
        public string clinicAddress { get; set; }
        public int userId { get; set; }
        public string nationalCode { get; set; }
        public string firstname { get; set; }
        public string lastname { get; set; }
        public string mobile { get; set; }
        public string reserveDate { get; set; }
        public string reserveDateFa { get; set; }
        /// <summary>
        /// Nullable here, while the payment result uses a plain int; mapping this value into that
        /// class needs a fallback such as `doctorId ?? 0`.
        /// </summary>
        public Nullable<int> doctorId { get; set; }
        public string doctorName { get; set; }
        /// <summary>
        /// Spelled SpecialtyId here, but specialtyId in the payment result. C# names are
        /// case-sensitive, so code written against one class will not bind to the other.
        /// </summary>
        public Nullable<int> SpecialtyId { get; set; }
        public string specialityTitle { get; set; }
        public Nullable<int> cityId { get; set; }
        public string cityTitle { get; set; }
        /// <summary>
        /// Nullable here but a plain int in the payment result.
        /// </summary>
        public Nullable<int> ticketNumber { get; set; }
        public int serviceTypeId { get; set; }
        public string serviceType { get; set; }
        public Nullable<int> terminalId { get; set; }
        public string terminalName { get; set; }
        public string sepasTrackingID { get; set; }
        public string refId { get; set; }
    }
}
