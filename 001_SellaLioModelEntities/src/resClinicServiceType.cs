/*
 * Entity for a service type offered by one clinic, with its cost, creation date, active flag and
 * pay-in-request switch.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class resClinicServiceType
    {
        public int Id { get; set; }
        public int ClinicId { get; set; }
        public int ServiceTypeId { get; set; }
        /// <summary>
        /// Cost is a long integer amount.
        /// </summary>
        public long Cost { get; set; }
        public string Description { get; set; }
        public System.DateTime CreateDate { get; set; }
        public bool IsActive { get; set; }
        public Nullable<int> UserId { get; set; }
        public bool PayInRequest { get; set; }
    
        /// <summary>
        /// Links to the service type and to the clinic, which lists this row in its
        /// resClinicServiceTypes collection.
        /// </summary>
        public virtual tblReserveServiceType tblReserveServiceType { get; set; }
        public virtual resClinic resClinic { get; set; }
    }
}
