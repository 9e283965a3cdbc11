/*
 * Holds one mediation request on a question as plain properties.
 */
namespace SellaLio.Model.Entities
{
    public class Sp_GetQuestionMediationRequests_Result
    {
        public int id { get; set; }
        public int questionId { get; set; }
        public int userId { get; set; }
        public string description { get; set; }
        public string date { get; set; }
        public bool resolved { get; set; }
        /// <summary>
        /// Nothing here ties resolveDate or resolveResult to resolved being true.
        /// </summary>
        public string resolveDate { get; set; }
        public string resolveResult { get; set; }
    }
}
