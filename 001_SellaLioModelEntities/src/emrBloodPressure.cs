/*
 * One blood-pressure reading that hangs under a physical exam through PhysicalExamId rather than
 * directly under an admission. Both pressures are nullable doubles, so a reading may carry only
 * one of them.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class emrBloodPressure
    {
        public int Id { get; set; }
        public int PhysicalExamId { get; set; }
        public Nullable<double> DiastolicBP { get; set; }
        public Nullable<int> Position_CodeId { get; set; }
        public Nullable<double> SystolicBP { get; set; }
    
        public virtual emrPhysicalExam emrPhysicalExam { get; set; }
        public virtual tblSepasCode tblSepasCode { get; set; }
    }
}
