/*
 * Row shape for abuse history: the substance type, a nullable amount, the duration as text, and
 * start and quit dates held as strings.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class SP_EMR_GetAbuseHistory_Result
    {
        public int id { get; set; }
        public Nullable<double> AmountOfAbuse { get; set; }
        public string AbuseDuration { get; set; }
        public string SubstanceType { get; set; }
        public string QuitDateFa { get; set; }
        public string StartDateFa { get; set; }
    }
}
