/*
 * One answer to a question during an admission, linked to emrQuestion by QustionId, with the
 * answer kept as a nullable bool, a code id, or both.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrQuestionnaire
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public int QustionId { get; set; }
        public string QuestionDesc { get; set; }
        public Nullable<bool> AnswerBool { get; set; }
        public Nullable<int> Answer_CodeId { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        public virtual emrQuestion emrQuestion { get; set; }
    }
}
