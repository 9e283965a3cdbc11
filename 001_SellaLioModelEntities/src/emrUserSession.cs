/*
 * A user session with a string Id that ties together a user, a clinic and an admission, with a
 * required creation time and an optional expiry.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrUserSession
    {
        /// <summary>
        /// A string key, so a new instance has a null Id until one is assigned.
        /// </summary>
        public string Id { get; set; }
        public int UserId { get; set; }
        public int ClinicId { get; set; }
        public int AdmissionId { get; set; }
        public System.DateTime CreateDate { get; set; }
        public Nullable<System.DateTime> ExpireDate { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        public virtual tblUser tblUser { get; set; }
    }
}
