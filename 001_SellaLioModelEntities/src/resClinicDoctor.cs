/*
 * Entity linking one doctor to one clinic, with its own id and two active flags.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class resClinicDoctor
    {
        public int ClinicId { get; set; }
        public int DoctorId { get; set; }
        public bool IsActive { get; set; }
        public int id { get; set; }
        public Nullable<bool> IsActive2 { get; set; }
    
        /// <summary>
        /// Both ends are navigations; the clinic side also appears in resClinic.resClinicDoctors.
        /// </summary>
        public virtual tblDoctor tblDoctor { get; set; }
        public virtual resClinic resClinic { get; set; }
    }
}
