/*
 * Diagnosis entity linked to an optional hospital and to collections of subjects and groups. Its
 * navigation properties are virtual, which lets Entity Framework load them lazily.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Collections.Generic;
    
    public class tblDiagnosi
    {
        /// <summary>
        /// Creating empty sets here means a new instance never has null collections, so callers can
        /// add to them without checking.
        /// </summary>
        public tblDiagnosi()
        {
            this.tblEfileSubjects = new HashSet<tblEfileSubject>();
            this.tblGroups = new HashSet<tblGroup>();
        }
    
        public int Id { get; set; }
        public string Title { get; set; }
        public string ICDCode { get; set; }
        /// <summary>
        /// HospitalId is nullable, so tblHospital may be null.
        /// </summary>
        public Nullable<int> HospitalId { get; set; }
    
        public virtual tblHospital tblHospital { get; set; }
        public virtual ICollection<tblEfileSubject> tblEfileSubjects { get; set; }
        public virtual ICollection<tblGroup> tblGroups { get; set; }
    }
}
