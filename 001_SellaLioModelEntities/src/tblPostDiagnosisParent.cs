/*
 * Holds a link row between two posts: two nullable int keys, plus two navigation properties of the
 * same diagnosis type for the linked objects.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class tblPostDiagnosisParent
    {
        public int Id { get; set; }
        public Nullable<int> ParentPostId { get; set; }
        public Nullable<int> PostId { get; set; }
    
        public virtual tblPostDiagnosi tblPostDiagnosi { get; set; }
        public virtual tblPostDiagnosi tblPostDiagnosi1 { get; set; }
    }
}
