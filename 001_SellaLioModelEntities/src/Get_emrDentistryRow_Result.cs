/*
 * Carries one dentistry row with its id, a free-text note, a count that may be null and the
 * service as text.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class Get_emrDentistryRow_Result
    {
        public int Id { get; set; }
        public string Note { get; set; }
        public Nullable<int> Count { get; set; }
        public string Service { get; set; }
    }
}
