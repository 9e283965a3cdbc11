/*
 * Flattens one paid reservation into a single record: payment and transaction ids, insurance
 * details, shift and work time, clinic, patient, doctor, speciality, city, ticket, terminal and
 * service type. Nothing is computed here; every member is a settable auto-property. Dates and
 * times are kept as strings, so any caller that compares or does arithmetic on them must parse
 * them first. Nullable members can report an absent value, while plain int, long and bool members
 * read 0 or false when unset, which a reader cannot tell apart from a real 0 or false.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_GetPaymentReserveResult_Result
    {
        public long paymentId { get; set; }
        public long transactionId { get; set; }
        public long resTransactionId { get; set; }
        public string insuranceTitle { get; set; }
        public string insuranceNumber { get; set; }
        public string insuranceDate { get; set; }
        /// <summary>
        /// Nullable bool, so this flag has three states (true, false, null); code that tests it
        /// with `== true` treats null the same as false.
        /// </summary>
        public Nullable<bool> isCheckInsurance { get; set; }
        /// <summary>
        /// Cost can be null while amount below is a plain long, so an unset amount reads 0 but an
        /// unset Cost reads null.
        /// </summary>
        public Nullable<long> Cost { get; set; }
        public long amount { get; set; }
        public bool isPaid { get; set; }
        public string trackingCode { get; set; }
        public int shiftId { get; set; }
        public string shiftTitle { get; set; }
        public string printNote { get; set; }
        public int doctorWorktimeId { get; set; }
        /// <summary>
        /// Held as text, so string ordering is not time ordering unless the text has a fixed width;
        /// for example "9:30" sorts after "10:00".
        /// </summary>
        public string worktimeFrom { get; set; }
        public string worktimeTo { get; set; }
        public string workTimeDescription { get; set; }
        /// <summary>
        /// clinicId, cityId and terminalId are nullable here, while userId, doctorId and
        /// specialtyId are plain ints that read 0 when unset.
        /// </summary>
        public Nullable<int> clinicId { get; set; }
        public string clinicName { get; set; }
        public string clinicImage { get; set; }
        public string clinicAddress { get; set; }
        public int userId { get; set; }
        public string nationalCode { get; set; }
        public string firstname { get; set; }
        public string lastname { get; set; }
        public string mobile { get; set; }
        /// <summary>
        /// reserveDate and reserveDateFa are independent strings; nothing in this class keeps them
        /// in step, so setting one leaves the other unchanged.
        /// </summary>
        public string reserveDate { get; set; }
        public string reserveDateFa { get; set; }
        public int doctorId { get; set; }
        public string doctorName { get; set; }
        public int specialtyId { get; set; }
        public string specialityTitle { get; set; }
        public Nullable<int> cityId { get; set; }
        public string cityTitle { get; set; }
        public int ticketNumber { get; set; }
        public Nullable<int> terminalId { get; set; }
        public string terminalName { get; set; }
        public string sepasTrackingID { get; set; }
        public string refId { get; set; }
        public int serviceTypeId { get; set; }
        public string serviceType { get; set; }
    }
}
