/*
 * Lookup of exam types, each holding a title and the results that reference it.
 */
namespace SellaLio.Model.Entities
{
    using System.Collections.Generic;
    
    public class tblEFileExamType
    {
        /// <summary>
        /// The results set starts empty, so it is never null on a new instance.
        /// </summary>
        public tblEFileExamType()
        {
            this.tblEFileExamResults = new HashSet<tblEFileExamResult>();
        }
    
        public int Id { get; set; }
        public string Title { get; set; }
    
        public virtual ICollection<tblEFileExamResult> tblEFileExamResults { get; set; }
    }
}
