/*
 * Question-and-answer entry owned by a required user, with optional section, department and
 * status.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class tblFAQ
    {
        public int faqId { get; set; }
        public string question { get; set; }
        public string answer { get; set; }
        public Nullable<int> sectionId { get; set; }
        public Nullable<int> DepartmentId { get; set; }
        public int userId { get; set; }
        /// <summary>
        /// status is a nullable bool, so no value is a third state alongside true and false.
        /// </summary>
        public Nullable<bool> status { get; set; }
    
        public virtual tblUser tblUser { get; set; }
    }
}
