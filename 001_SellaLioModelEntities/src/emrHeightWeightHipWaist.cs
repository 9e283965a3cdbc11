/*
 * Holds one set of body measurements (height, weight, hip and waist) for a physical exam, found by
 * PhysicalExamId; every measurement is optional.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrHeightWeightHipWaist
    {
        public int Id { get; set; }
        public int PhysicalExamId { get; set; }
        public Nullable<double> Height { get; set; }
        public Nullable<double> Weight { get; set; }
        public Nullable<double> HipCircumference { get; set; }
        public Nullable<double> WaistCircumference { get; set; }
    
        public virtual emrPhysicalExam emrPhysicalExam { get; set; }
    }
}
