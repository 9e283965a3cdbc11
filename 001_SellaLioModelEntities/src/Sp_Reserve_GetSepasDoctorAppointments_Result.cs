/*
 * Describes one appointment with typed values: AppointmentDate, CreateDate and the optional
 * StartDate, ExpiryDate and SepasSendDate are DateTime, and the times are TimeSpan. This differs
 * from the string-typed appointment classes, so moving values between them means formatting or
 * parsing. It also carries IsSynced and DoctorWorktimeTypeId.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_GetSepasDoctorAppointments_Result
    {
        public long Id { get; set; }
        public int ClinicId { get; set; }
        public int DoctorId { get; set; }
        public string DoctorateNumber { get; set; }
        public int ReserveTypeId { get; set; }
        public int ShiftId { get; set; }
        public int WeekDayId { get; set; }
        public System.DateTime AppointmentDate { get; set; }
        /// <summary>
        /// Because these are TimeSpan values, `TimeTo - TimeFrom` gives the slot length directly; a
        /// slot from 09:00 to 09:15 yields 00:15:00.
        /// </summary>
        public System.TimeSpan TimeFrom { get; set; }
        public System.TimeSpan TimeTo { get; set; }
        public int AppointmentNumber { get; set; }
        public string TrackingNumber { get; set; }
        public System.DateTime CreateDate { get; set; }
        public Nullable<System.DateTime> StartDate { get; set; }
        public int StatusId { get; set; }
        public int ServiceTypeId { get; set; }
        public Nullable<System.DateTime> ExpiryDate { get; set; }
        public bool IsSynced { get; set; }
        /// <summary>
        /// StatusId2 can be null, while StatusId is a plain int that reads 0 when unset.
        /// </summary>
        public Nullable<int> StatusId2 { get; set; }
        public int DoctorWorktimeTypeId { get; set; }
        public Nullable<System.DateTime> SepasSendDate { get; set; }
    }
}
