/*
 * Carries one record of reservation-transaction fields as settable auto-properties with no logic
 * of its own. Fields wrapped in Nullable can hold a missing value, while unwrapped value types
 * such as ReserveDate and ShiftId fall back to their default values when left unset.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_Reserve_GetCanceledTransaction_Result
    {
        public long Id { get; set; }
        public Nullable<int> UserId { get; set; }
        public string NationalCode { get; set; }
        public string FirstName { get; set; }
        public string LastName { get; set; }
        public string FatherName { get; set; }
        public string TellNumber { get; set; }
        public string Address { get; set; }
        public string PostalCode { get; set; }
        public string Disease { get; set; }
        public Nullable<int> InsuranceId { get; set; }
        public string InsuranceNumber { get; set; }
        /// <summary>
        /// This is not nullable, so an unset instance reads DateTime.MinValue rather than null.
        /// </summary>
        public System.DateTime ReserveDate { get; set; }
        public Nullable<int> DoctorId { get; set; }
        public System.DateTime CreateDateTime { get; set; }
        public string IpAddress { get; set; }
        public Nullable<int> CityId { get; set; }
        /// <summary>
        /// A null Cost means no amount was set, which is distinct from a cost of zero.
        /// </summary>
        public Nullable<long> Cost { get; set; }
        public int ReserveTypeId { get; set; }
        public int ShiftId { get; set; }
        public Nullable<int> TerminalId { get; set; }
        public string BankRequestKey { get; set; }
        /// <summary>
        /// The day is held as a nullable byte, so it ranges from 0 to 255.
        /// </summary>
        public Nullable<byte> WeekDayId { get; set; }
        public Nullable<int> TicketNumber { get; set; }
        public Nullable<System.DateTime> ModifiedDate { get; set; }
        /// <summary>
        /// BirthDate is kept as text, so no date parsing or checking happens here.
        /// </summary>
        public string BirthDate { get; set; }
        public string UserEnvironment { get; set; }
        public int ServiceTypeId { get; set; }
        public Nullable<long> AppointmentId { get; set; }
        public string HID { get; set; }
        public string ReferalID { get; set; }
        public Nullable<int> WorkTimeId { get; set; }
        public Nullable<int> TestId { get; set; }
        public Nullable<bool> IsCheckInsurance { get; set; }
        public Nullable<int> SupplementaryInsuranceId { get; set; }
    }
}
