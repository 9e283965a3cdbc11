/*
 * A physical exam taken under an admission at a required observation time, owning four sets of
 * readings: blood pressures, height, weight, hip and waist measures, pulses and vital signs. Child
 * rows such as emrPulse and emrHeightWeightHipWaist point back by PhysicalExamId.
 */
using System;
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public class emrPhysicalExam
    {
        /// <summary>
        /// All four sets start empty, so readings can be added right away without null checks.
        /// </summary>
        public emrPhysicalExam()
        {
            this.emrBloodPressures = new HashSet<emrBloodPressure>();
            this.emrHeightWeightHipWaists = new HashSet<emrHeightWeightHipWaist>();
            this.emrPulses = new HashSet<emrPulse>();
            this.emrVitalSigns = new HashSet<emrVitalSign>();
        }
    
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public System.DateTime ObservationDateEn { get; set; }
        public string ObservationDateFa { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        public virtual ICollection<emrBloodPressure> emrBloodPressures { get; set; }
        public virtual ICollection<emrHeightWeightHipWaist> emrHeightWeightHipWaists { get; set; }
        public virtual ICollection<emrPulse> emrPulses { get; set; }
        public virtual ICollection<emrVitalSign> emrVitalSigns { get; set; }
    }
}
