/*
 * Stores vital signs for one physical exam: pulse, respiratory rate and temperature, each
 * nullable, plus an optional code for where the temperature was taken.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class emrVitalSign
    {
        public int Id { get; set; }
        public int PhysicalExamId { get; set; }
        public Nullable<double> PulseRate { get; set; }
        public Nullable<double> RespiratoryRate { get; set; }
        public Nullable<double> Temperature { get; set; }
        /// <summary>
        /// This is the only code id in the class, alongside the single tblSepasCode navigation
        /// below.
        /// </summary>
        public Nullable<int> TemperatureLocation_CodeId { get; set; }
    
        public virtual emrPhysicalExam emrPhysicalExam { get; set; }
        public virtual tblSepasCode tblSepasCode { get; set; }
    }
}
