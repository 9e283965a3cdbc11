/*
 * Discharge record with string date and time and an optional subject link.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class tblEfilePatientDischarge
    {
        public int Id { get; set; }
        public Nullable<int> EFileSubjectId { get; set; }
        public string CreateDate { get; set; }
        public string CreateTime { get; set; }
        /// <summary>
        /// AddToFollowUp is a nullable bool, so no value is distinct from false.
        /// </summary>
        public Nullable<bool> AddToFollowUp { get; set; }
    
        public virtual tblEfileSubject tblEfileSubject { get; set; }
    }
}
