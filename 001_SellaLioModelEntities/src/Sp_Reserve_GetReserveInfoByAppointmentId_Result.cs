/*
 * Describes one reservation looked up by appointment: the patient, insurance, doctor, clinic,
 * city, reserve type, shift, weekday, date, the linked transaction, payment and appointment ids,
 * status and tracking codes. It closely mirrors Sp_Reserve_GetReserveInfo_Result but has fewer
 * members and different nullability, so values copied between the two need explicit mapping. Dates
 * stay as strings.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_GetReserveInfoByAppointmentId_Result
    {
        public long id { get; set; }
        public int userId { get; set; }
        public string nationalCode { get; set; }
        public string insuranceDate { get; set; }
        /// <summary>
        /// isCheckInsurance is a plain bool here, so an unset value reads false rather than null.
        /// </summary>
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
        /// doctorId is nullable here but a plain int in Sp_Reserve_GetReserveInfo_Result; copying
        /// this value into that class needs a fallback for null, such as `doctorId ?? 0`.
        /// </summary>
        public Nullable<int> doctorId { get; set; }
        public string doctorFullName { get; set; }
        public Nullable<int> clinicId { get; set; }
        public string clinicTitle { get; set; }
        public int cityId { get; set; }
        public string cityTitle { get; set; }
        public int reserveTypeId { get; set; }
        public string reserveTypeTitle { get; set; }
        public int shiftId { get; set; }
        /// <summary>
        /// A byte, so weekdayId can only hold 0 to 255; assigning a wider int needs an explicit
        /// cast, which wraps silently in unchecked code (256 becomes 0).
        /// </summary>
        public byte weekdayId { get; set; }
        public string reserveDate { get; set; }
        public long transactionId { get; set; }
        public long paymentId { get; set; }
        public long appointmentId { get; set; }
        public int statusId { get; set; }
        public string statusTitle { get; set; }
        public string appointmentTrackingNumber { get; set; }
        public string trackingCode { get; set; }
        public bool isPaid { get; set; }
    }
}
