/*
 * Holds one answer in a user's self-report: the question, its gravity and type, the answer text,
 * the form and a date string.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_GetUserSelfReports_Result
    {
        public int id { get; set; }
        public int userAnswerId { get; set; }
        public int questionId { get; set; }
        public string question { get; set; }
        /// <summary>
        /// gravity is a nullable short here but a plain short in
        /// Sp_Reserve_GetSelfReportFormQuestions_Result, so copying it there needs a fallback such
        /// as `gravity ?? 0`.
        /// </summary>
        public Nullable<short> gravity { get; set; }
        public Nullable<int> questionTypeId { get; set; }
        public string answer { get; set; }
        public Nullable<int> formId { get; set; }
        public string formTitle { get; set; }
        public string date { get; set; }
    }
}
