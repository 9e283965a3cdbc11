/*
 * Logs one status change of an appointment by AppointmentId: the StatusId, when it happened and
 * who made it, a description, and an optional reason id.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class resDoctorAppointmentChangeLog
    {
        public long Id { get; set; }
        public long AppointmentId { get; set; }
        public int StatusId { get; set; }
        public System.DateTime ChangeDate { get; set; }
        public string ChangeBy { get; set; }
        public string Description { get; set; }
        public Nullable<int> ReasonId { get; set; }
    }
}
