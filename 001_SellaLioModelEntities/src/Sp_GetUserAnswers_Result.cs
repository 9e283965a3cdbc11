/*
 * Holds one answer with its question, doctor, text, date string, status flags and optional like
 * and review counts.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetUserAnswers_Result
    {
        public int id { get; set; }
        /// <summary>
        /// rn is an optional long.
        /// </summary>
        public Nullable<long> rn { get; set; }
        public int questionId { get; set; }
        public string questionTitle { get; set; }
        public int doctorId { get; set; }
        public string doctorName { get; set; }
        public string doctorAvatar { get; set; }
        public string text { get; set; }
        public string date { get; set; }
        public bool isConfirmed { get; set; }
        public bool isRead { get; set; }
        public bool isApproved { get; set; }
        /// <summary>
        /// The counts are nullable, so null differs from 0; the three flags default to false.
        /// </summary>
        public Nullable<int> likeCount { get; set; }
        public Nullable<int> reviewCount { get; set; }
    }
}
