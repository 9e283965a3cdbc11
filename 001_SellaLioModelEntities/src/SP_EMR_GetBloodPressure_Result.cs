/*
 * Row shape for one blood pressure reading tied to a physical exam; both pressures and the
 * position code may be null.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class SP_EMR_GetBloodPressure_Result
    {
        public int Id { get; set; }
        public int PhysicalExamId { get; set; }
        public Nullable<double> DiastolicBP { get; set; }
        public Nullable<int> Position_CodeId { get; set; }
        public Nullable<double> SystolicBP { get; set; }
    }
}
