/*
 * Carries one question row, with non-nullable identity and flag fields and nullable counters. It
 * holds no logic.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Data.Entity.Core.Objects;

    public class Sp_SearchQuestions_Result
    {
        /// <summary>
        /// The counters are nullable, so a missing count shows as no value rather than zero and
        /// must be defaulted before any arithmetic.
        /// </summary>
        public Nullable<int> visitCount { get; set; }
        public Nullable<int> likeCount { get; set; }
        public Nullable<int> commentCount { get; set; }
        public Nullable<int> answerCount { get; set; }
        public Nullable<int> readAnswerCount { get; set; }
        /// <summary>
        /// subjectId1 is a nullable companion to the non-nullable subjectId. The class does not tie
        /// the two together.
        /// </summary>
        public Nullable<int> subjectId1 { get; set; }
        public int id { get; set; }
        public int userId { get; set; }
        public int subjectId { get; set; }
        public string title { get; set; }
        public string text { get; set; }
        public string date { get; set; }
        public bool isConfirmed { get; set; }
        public long price { get; set; }
        public bool isAnonymous { get; set; }
        public int age { get; set; }
    }
}
