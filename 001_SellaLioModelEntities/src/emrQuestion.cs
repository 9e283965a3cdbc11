/*
 * A question with a code, a name and an optional category code, holding the set of
 * emrQuestionnaire answers that refer to it.
 */
using System;
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public class emrQuestion
    {
        public emrQuestion()
        {
            // Starts empty; the HashSet keeps one copy of an object added twice, but it keeps two
            // distinct answer objects even when their values are equal.
            this.emrQuestionnaires = new HashSet<emrQuestionnaire>();
        }
    
        public int Id { get; set; }
        public string Code { get; set; }
        public string Name { get; set; }
        public Nullable<int> Category_CodeId { get; set; }
    
        public virtual tblSepasCode tblSepasCode { get; set; }
        public virtual ICollection<emrQuestionnaire> emrQuestionnaires { get; set; }
    }
}
