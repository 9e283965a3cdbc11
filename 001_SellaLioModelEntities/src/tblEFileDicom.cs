/*
 * Links one file URL to a subject by the non-nullable EFileSubjectId.
 */
namespace SellaLio.Model.Entities
{
    public class tblEFileDicom
    {
        public int Id { get; set; }
        public int EFileSubjectId { get; set; }
        public string UrlFile { get; set; }
    
        public virtual tblEfileSubject tblEfileSubject { get; set; }
    }
}
