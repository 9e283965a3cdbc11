/*
 * Row shape for a chief complaint: symptoms and description text, plus the set date both as a
 * nullable DateTime and as a string.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class SP_EMR_GetChiefComplaint_Result
    {
        public string Description { get; set; }
        public int Id { get; set; }
        public Nullable<System.DateTime> SetDateEn { get; set; }
        public string SetDateFa { get; set; }
        public string Symptoms { get; set; }
    }
}
