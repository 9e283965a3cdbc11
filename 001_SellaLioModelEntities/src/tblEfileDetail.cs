/*
 * Free-text detail line attached to one subject through the non-nullable efileSubjectId.
 */
namespace SellaLio.Model.Entities
{
    public class tblEfileDetail
    {
        public int Id { get; set; }
        public string description { get; set; }
        public int efileSubjectId { get; set; }
    
        public virtual tblEfileSubject tblEfileSubject { get; set; }
    }
}
