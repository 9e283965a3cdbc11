/*
 * Row shape for a general action report: each row has an action's name and description, start and
 * end dates as text, and two time-taken values whose unit is given as text.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class SP_EMR_GeneralActionReport_Result
    {
        public int id { get; set; }
        public string ActionDescription { get; set; }
        public string EndDateFa { get; set; }
        public string StartDateFa { get; set; }
        public Nullable<float> TimeTaken_Value { get; set; }
        public Nullable<float> TimeTaken_Value1 { get; set; }
        public string ActionName { get; set; }
        public string TimeTakenUnit { get; set; }
    }
}
