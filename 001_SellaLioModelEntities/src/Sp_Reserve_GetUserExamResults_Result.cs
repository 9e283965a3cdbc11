/*
 * Holds one exam result of a user: its type, a file URL, a description and a date string.
 */
namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_GetUserExamResults_Result
    {
        public int id { get; set; }
        public int userId { get; set; }
        public int typeId { get; set; }
        public string typeTitle { get; set; }
        public string fileUrl { get; set; }
        public string description { get; set; }
        public string date { get; set; }
    }
}
