/*
 * Carries one physiotherapy row with the same fields as the dentistry row (id, note, nullable
 * count, service), plus two more text fields, illness and plan.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class Get_emrPhysiotherapyRow_Result
    {
        public int Id { get; set; }
        public string Note { get; set; }
        public Nullable<int> Count { get; set; }
        public string Service { get; set; }
        public string illness { get; set; }
        public string plan { get; set; }
    }
}
