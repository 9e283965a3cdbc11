/*
 * Represents one reservation by a patient: identity and contact details, the reserved date, the
 * doctor, shift, weekday, reserve type and service type, the insurance and supplementary
 * insurance, and cost and payment fields. It can point to the appointment slot it takes through
 * AppointmentId and to a user. It gathers the admissions, cancellations, reschedule logs,
 * withdrawals and transactions that refer to it.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Collections.Generic;
    
    public partial class resReserveInfoTransaction
    {
        public resReserveInfoTransaction()
        {
            // All five sets start empty, so a new reservation can collect related rows at once.
            this.emrAdmissions = new HashSet<emrAdmission>();
            this.resReserveCancelations = new HashSet<resReserveCancelation>();
            this.resReserveRescheduleLogs = new HashSet<resReserveRescheduleLog>();
            this.resWithdrawals = new HashSet<resWithdrawal>();
            this.tblTransactions = new HashSet<tblTransaction>();
        }
    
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
        /// <summary>
        /// Two insurance ids, InsuranceId and SupplementaryInsuranceId, go with the two insurance
        /// navigations, resInsurance and resInsurance1.
        /// </summary>
        public Nullable<int> InsuranceId { get; set; }
        public string InsuranceNumber { get; set; }
        public System.DateTime ReserveDate { get; set; }
        public Nullable<int> DoctorId { get; set; }
        public System.DateTime CreateDateTime { get; set; }
        public string IpAddress { get; set; }
        public Nullable<int> CityId { get; set; }
        /// <summary>
        /// Cost is a nullable long, so a null cost differs from a zero cost.
        /// </summary>
        public Nullable<long> Cost { get; set; }
        public int ReserveTypeId { get; set; }
        public int ShiftId { get; set; }
        public Nullable<int> TerminalId { get; set; }
        public string BankRequestKey { get; set; }
        public Nullable<byte> WeekDayId { get; set; }
        public Nullable<int> TicketNumber { get; set; }
        public Nullable<System.DateTime> ModifiedDate { get; set; }
        public string BirthDate { get; set; }
        public string UserEnvironment { get; set; }
        public int ServiceTypeId { get; set; }
        /// <summary>
        /// AppointmentId is optional, so a reservation need not reference a resDoctorAppointment
        /// slot.
        /// </summary>
        public Nullable<long> AppointmentId { get; set; }
        public string HID { get; set; }
        public string ReferalID { get; set; }
        public Nullable<int> WorkTimeId { get; set; }
        public Nullable<int> TestId { get; set; }
        public Nullable<bool> IsCheckInsurance { get; set; }
        public Nullable<int> SupplementaryInsuranceId { get; set; }
        /// <summary>
        /// PaymentPending and FinalSuccessFlag are required bools, so every row has both set.
        /// </summary>
        public bool PaymentPending { get; set; }
        public bool FinalSuccessFlag { get; set; }
    
        public virtual ICollection<emrAdmission> emrAdmissions { get; set; }
        public virtual resInsurance resInsurance { get; set; }
        public virtual ICollection<resReserveCancelation> resReserveCancelations { get; set; }
        public virtual resReserveType resReserveType { get; set; }
        public virtual resShift resShift { get; set; }
        public virtual ICollection<resReserveRescheduleLog> resReserveRescheduleLogs { get; set; }
        public virtual ICollection<resWithdrawal> resWithdrawals { get; set; }
        public virtual ICollection<tblTransaction> tblTransactions { get; set; }
        public virtual resDoctorAppointment resDoctorAppointment { get; set; }
        public virtual resInsurance resInsurance1 { get; set; }
        public virtual tblUser tblUser { get; set; }
    }
}
