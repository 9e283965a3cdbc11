/*
 * Subject type lookup with a name and description, plus the subjects that reference it by
 * subjectTypeId.
 */
namespace SellaLio.Model.Entities
{
    using System.Collections.Generic;
    
    public class tblEFileSubjectType
    {
        /// <summary>
        /// The subjects set starts empty, which keeps it non-null for new types.
        /// </summary>
        public tblEFileSubjectType()
        {
            this.tblEfileSubjects = new HashSet<tblEfileSubject>();
        }
    
        public int Id { get; set; }
        public string Name { get; set; }
        public string Description { get; set; }
    
        public virtual ICollection<tblEfileSubject> tblEfileSubjects { get; set; }
    }
}
