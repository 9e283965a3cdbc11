/*
 * One boolean answer to an extra question. UserAnswerId has no navigation in this class.
 */
namespace SellaLio.Model.Entities
{
    public class tblFormUserAdditionalQueryAnswer
    {
        public int Id { get; set; }
        public int UserAnswerId { get; set; }
        public int QueryId { get; set; }
        public bool Value { get; set; }
    
        public virtual tblFormAdditionalQuery tblFormAdditionalQuery { get; set; }
    }
}
