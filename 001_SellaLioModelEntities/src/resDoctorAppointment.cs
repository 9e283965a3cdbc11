/*
 * Represents one appointment slot of a doctor at a clinic on a given date, shift and time window.
 * It carries the number of appointments it offers, a tracking number and status fields. It also
 * keeps text titles beside the ids for the clinic, doctor, reserve type, service type, shift and
 * weekday, along with sync and Sepas tracking fields. Reservations that reference the slot are
 * gathered in resReserveInfoTransactions.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Collections.Generic;
    
    public partial class resDoctorAppointment
    {
        public resDoctorAppointment()
        {
            // The set starts empty, so a new slot can take reservations without a null check.
            this.resReserveInfoTransactions = new HashSet<resReserveInfoTransaction>();
        }

        public long Id { get; set; }
        public int ClinicId { get; set; }
        public int DoctorId { get; set; }
        public string DoctorateNumber { get; set; }
        public int ReserveTypeId { get; set; }
        public int ShiftId { get; set; }
        public int WeekDayId { get; set; }
        public System.DateTime AppointmentDate { get; set; }
        public System.TimeSpan TimeFrom { get; set; }
        public System.TimeSpan TimeTo { get; set; }
        public int AppointmentNumber { get; set; }
        public string TrackingNumber { get; set; }
        public System.DateTime CreateDate { get; set; }
        public Nullable<System.DateTime> StartDate { get; set; }
        public int StatusId { get; set; }
        public int ServiceTypeId { get; set; }
        public Nullable<System.DateTime> ExpiryDate { get; set; }
        /// <summary>
        /// IsSynced is a required bool, while SepasSendDate and LastDateSepasCheckedGet are
        /// nullable and may stay null.
        /// </summary>
        public bool IsSynced { get; set; }
        /// <summary>
        /// StatusId2 and SepasStatusId are nullable beside the required StatusId, so readers must
        /// handle null for them.
        /// </summary>
        public Nullable<int> StatusId2 { get; set; }
        public int DoctorWorktimeTypeId { get; set; }
        public Nullable<System.DateTime> SepasSendDate { get; set; }
        public string ClinicTitle { get; set; }
        public string DoctorFullName { get; set; }
        public string ReserveTypeTitle { get; set; }
        public string ServiceTypeTitle { get; set; }
        public string ShiftTitle { get; set; }
        public string WeekdayTitle { get; set; }
        public Nullable<int> OldDoctorId { get; set; }
        public string ErrorMsg { get; set; }
        public Nullable<System.DateTime> LastDateSepasCheckedGet { get; set; }
        public Nullable<int> SepasStatusId { get; set; }
        public Nullable<System.DateTime> ChangeStatusDate { get; set; }
    
        public virtual resShift resShift { get; set; }
        public virtual tblDoctor tblDoctor { get; set; }
        public virtual ICollection<resReserveInfoTransaction> resReserveInfoTransactions { get; set; }
        public virtual resClinic resClinic { get; set; }
    }
}
