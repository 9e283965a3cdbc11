/*
 * A stored exam result tied to a user rather than an admission. It holds a type id, a file URL,
 * free text and a required creation date.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class emrExamResult
    {
        public int Id { get; set; }
        public int TypeId { get; set; }
        public int UserId { get; set; }
        public string FileUrl { get; set; }
        public System.DateTime CreateDate { get; set; }
        public string Description { get; set; }
    
        public virtual tblUser tblUser { get; set; }
    }
}
