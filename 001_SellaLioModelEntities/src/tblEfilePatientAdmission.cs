/*
 * Admission record whose date and time are strings, with an optional subject link.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class tblEfilePatientAdmission
    {
        public int Id { get; set; }
        /// <summary>
        /// EFileSubjectId is nullable, so tblEfileSubject can be null.
        /// </summary>
        public Nullable<int> EFileSubjectId { get; set; }
        public string CreateDate { get; set; }
        public string CreateTime { get; set; }
    
        public virtual tblEfileSubject tblEfileSubject { get; set; }
    }
}
