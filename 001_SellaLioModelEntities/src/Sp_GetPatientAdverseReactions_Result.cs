/*
 * Plain data holder for one adverse reaction row tied to an admission, pairing each nullable code
 * id with a title string.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientAdverseReactions_Result
    {
        public int id { get; set; }
        public int admissionId { get; set; }
        /// <summary>
        /// Each code id is nullable, so an absent code stays null instead of reading 0.
        /// </summary>
        public Nullable<int> causativeAgentCodeId { get; set; }
        public string causativeAgentTitle { get; set; }
        public Nullable<int> causativeAgentCategoryCodeId { get; set; }
        public string causativeAgentCategoryTitle { get; set; }
        public string description { get; set; }
        public Nullable<int> reactionCodeId { get; set; }
        public string reactionTitle { get; set; }
        public Nullable<int> severityOrdinId { get; set; }
        public Nullable<int> severityTitle { get; set; }
        public Nullable<int> reactionCategoryCodeId { get; set; }
        public string reactionCategoryTitle { get; set; }
    }
}
