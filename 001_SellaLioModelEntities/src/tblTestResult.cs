/*
 * Joins one test and one test item with a string Value, so a measured number is stored as text.
 * TestId and ItemId are non-nullable, and each result keeps its own set of user scores, which
 * starts empty.
 */
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public partial class tblTestResult
    { 
        public tblTestResult()
        {
            this.tblUserScores = new HashSet<tblUserScore>();
        }
    
        public int Id { get; set; }
        public int TestId { get; set; }
        public int ItemId { get; set; }
        public string Value { get; set; }
        public string Description { get; set; }
    
        public virtual tblTest tblTest { get; set; }
        public virtual tblTestItem tblTestItem { get; set; }
        public virtual ICollection<tblUserScore> tblUserScores { get; set; }
    }
}
