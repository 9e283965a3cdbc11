/*
 * Logs one move of a reservation, linked by ResTransactionId: the user, when it happened, the old
 * and new reserve dates, the old appointment id and an optional new one, and a message.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class resReserveRescheduleLog
    {
        public long Id { get; set; }
        public long ResTransactionId { get; set; }
        public int UserId { get; set; }
        public System.DateTime ModifyDate { get; set; }
        public System.DateTime OldReserveDate { get; set; }
        public System.DateTime NewReserveDate { get; set; }
        public string Message { get; set; }
        public long OldAppointmentId { get; set; }
        /// <summary>
        /// NewAppointmentId is nullable, while OldAppointmentId is required.
        /// </summary>
        public Nullable<long> NewAppointmentId { get; set; }
    
        public virtual resReserveInfoTransaction resReserveInfoTransaction { get; set; }
        public virtual tblUser tblUser { get; set; }
    }
}
