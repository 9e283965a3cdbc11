/*
 * Diagnosis line for a subject that stores ICD code, type, name and severity as its own text, not
 * as a link to tblDiagnosi.
 */
namespace SellaLio.Model.Entities
{
    public class tblEfileDiagnosi
    {
        public int Id { get; set; }
        public int EfileSubjectId { get; set; }
        public string ICDCode { get; set; }
        public string ICDType { get; set; }
        public string ICDName { get; set; }
        public string Severity { get; set; }
    
        public virtual tblEfileSubject tblEfileSubject { get; set; }
    }
}
