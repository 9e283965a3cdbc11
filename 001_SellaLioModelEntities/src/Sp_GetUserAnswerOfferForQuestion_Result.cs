/*
 * Holds one offer on a question with a cost, an optional discount, date strings and an optional
 * approval flag.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetUserAnswerOfferForQuestion_Result
    {
        public int id { get; set; }
        public int userId { get; set; }
        public int questionId { get; set; }
        public long cost { get; set; }
        public Nullable<long> discount { get; set; }
        public string date { get; set; }
        /// <summary>
        /// approved is nullable, so null differs from false.
        /// </summary>
        public Nullable<bool> approved { get; set; }
        public string approveDate { get; set; }
    }
}
