/*
 * Holds one earning tied to a question, with a 64-bit amount, a string date and an active flag.
 */
namespace SellaLio.Model.Entities
{
    public class Sp_GetUserEarnings_Result
    {
        public int id { get; set; }
        public long userId { get; set; }
        public int questionId { get; set; }
        public string questionTitle { get; set; }
        public long amount { get; set; }
        public string date { get; set; }
        public bool active { get; set; }
    }
}
