/*
 * Plain data holder for one questionnaire answer tied to an admission, with question code, name,
 * category and description.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientQuestionnaires_Result
    {
        public int id { get; set; }
        public int admissionId { get; set; }
        public int qustionId { get; set; }
        public string questionCode { get; set; }
        public string questionName { get; set; }
        public Nullable<int> categoryCodeId { get; set; }
        public string categoryTitle { get; set; }
        public string QuestionDesc { get; set; }
        /// <summary>
        /// Two answer forms sit side by side: answerBool, and answerCodeId with answerTitle; both
        /// are nullable and are not checked against each other.
        /// </summary>
        public Nullable<bool> answerBool { get; set; }
        public Nullable<int> answerCodeId { get; set; }
        public string answerTitle { get; set; }
    }
}
