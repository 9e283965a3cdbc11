/*
 * One code value and its text within a coding system, tied by CoddingSystemId to
 * Sepas_Codding_System.
 */
namespace SellaLio.Model.Entities
{
    public partial class Sepas_Code
    {
        public int CoddingSystemId { get; set; }
        public string Value { get; set; }
        public string Text { get; set; }
    
        public virtual Sepas_Codding_System Sepas_Codding_System { get; set; }
    }
}
