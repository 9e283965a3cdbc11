/*
 * Defines a named shift of a clinic with from and to times, a print note, an active flag and an
 * optional priority. The work times, reservations and appointment slots that use the shift are
 * gathered in its three sets.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Collections.Generic;
    
    public partial class resShift
    {
        public resShift()
        {
            // The sets start empty, so a new shift can take related rows without a null check.
            this.resDoctorWorkTimes = new HashSet<resDoctorWorkTime>();
            this.resReserveInfoTransactions = new HashSet<resReserveInfoTransaction>();
            this.resDoctorAppointments = new HashSet<resDoctorAppointment>();
        }
    
        public int Id { get; set; }
        public int ClinicId { get; set; }
        public string Title { get; set; }
        /// <summary>
        /// FromTime and ToTime are TimeSpan values, meaning times of day with no date attached.
        /// </summary>
        public System.TimeSpan FromTime { get; set; }
        public System.TimeSpan ToTime { get; set; }
        public string PrintNote { get; set; }
        public bool IsActive { get; set; }
        public Nullable<int> Priority { get; set; }
    
        public virtual ICollection<resDoctorWorkTime> resDoctorWorkTimes { get; set; }
        public virtual ICollection<resReserveInfoTransaction> resReserveInfoTransactions { get; set; }
        public virtual ICollection<resDoctorAppointment> resDoctorAppointments { get; set; }
        public virtual resClinic resClinic { get; set; }
    }
}
