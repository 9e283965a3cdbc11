/*
 * Entity row tying an appointment id and a national code to creation and expiry times, optionally
 * linked to a transaction id and a work-time id.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class resAppointmentLock
    {
        public long Id { get; set; }
        public long AppointmentId { get; set; }
        public string NationalCode { get; set; }
        public System.DateTime CreateDate { get; set; }
        public System.DateTime ExpireDate { get; set; }
        public Nullable<long> ResTransId { get; set; }
        public Nullable<int> WorkTimeId { get; set; }
    }
}
