/*
 * Holds one comment on a question; questionId, userId and isConfirmed are nullable, so each can be
 * absent.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetQuestionComments_Result
    {
        public int id { get; set; }
        public Nullable<int> questionId { get; set; }
        public Nullable<int> userId { get; set; }
        public string name { get; set; }
        public string text { get; set; }
        /// <summary>
        /// The date stays an unparsed string.
        /// </summary>
        public string date { get; set; }
        public Nullable<bool> isConfirmed { get; set; }
    }
}
