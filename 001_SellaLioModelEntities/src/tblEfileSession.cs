/*
 * Session record keyed by a string Id. It ties a subject, national code and doctor to a required
 * hospital and an optional second hospital, with a creation time and an optional expiry.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class tblEfileSession
    {
        public string Id { get; set; }
        public int SubjectId { get; set; }
        public string NationalCode { get; set; }
        public int doctorId { get; set; }
        public int HospitalId { get; set; }
        public Nullable<int> IntroducedHospId { get; set; }
        public System.DateTime CreateDate { get; set; }
        /// <summary>
        /// ExpireDate is nullable, so a session may carry no expiry at all.
        /// </summary>
        public Nullable<System.DateTime> ExpireDate { get; set; }
    
        /// <summary>
        /// There are two navigations to tblHospital. They match the two session collections on
        /// tblHospital, so each hospital can be reached from either side.
        /// </summary>
        public virtual tblHospital tblHospital { get; set; }
        public virtual tblHospital tblHospital1 { get; set; }
    }
}
