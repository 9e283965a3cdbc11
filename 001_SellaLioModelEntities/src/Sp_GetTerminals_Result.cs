/*
 * Holds a terminal's id, bank id, bank name, description and logo, without the access fields of
 * the single-terminal row.
 */
namespace SellaLio.Model.Entities
{
    public class Sp_GetTerminals_Result
    {
        public int id { get; set; }
        public int bankId { get; set; }
        public string bankName { get; set; }
        public string description { get; set; }
        public string logoUrl { get; set; }
    }
}
