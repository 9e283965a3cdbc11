/*
 * Holds one terminal with its bank, access fields, URL, four generic string fields and an active
 * flag, as plain properties.
 */
namespace SellaLio.Model.Entities
{
    public class Sp_GetTerminal_Result
    {
        public int id { get; set; }
        public int bankId { get; set; }
        public string bankName { get; set; }
        public string description { get; set; }
        public string logoUrl { get; set; }
        public string terminalId { get; set; }
        public string username { get; set; }
        public string password { get; set; }
        public string terminalUrl { get; set; }
        /// <summary>
        /// field1 to field4 are untyped strings; this class gives them no meaning.
        /// </summary>
        public string field1 { get; set; }
        public string field2 { get; set; }
        public string field3 { get; set; }
        public string field4 { get; set; }
        public bool active { get; set; }
    }
}
