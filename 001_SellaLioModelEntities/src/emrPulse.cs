/*
 * One pulse reading inside a physical exam, with rate, presence flag, clinical description and six
 * optional codes for character, location, method, position, regularity and volume.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrPulse
    {
        public int Id { get; set; }
        public int PhysicalExamId { get; set; }
        public Nullable<int> Character_CodeId { get; set; }
        public string ClinicalDescription { get; set; }
        /// <summary>
        /// IsPulsePresent and PulseRate are independent; a reading can have IsPulsePresent set to
        /// false and a rate set at once, and nothing here rejects that.
        /// </summary>
        public Nullable<bool> IsPulsePresent { get; set; }
        public Nullable<int> LocationOfMeasurment_CodeId { get; set; }
        public Nullable<int> Method_CodeId { get; set; }
        public Nullable<int> Position_CodeId { get; set; }
        public Nullable<double> PulseRate { get; set; }
        public Nullable<int> Regularity_CodeId { get; set; }
        public Nullable<int> Volume_CodeId { get; set; }
    
        public virtual emrPhysicalExam emrPhysicalExam { get; set; }
        /// <summary>
        /// Six numbered tblSepasCode properties match the six code ids in count, but the names do
        /// not show which pairs with which.
        /// </summary>
        public virtual tblSepasCode tblSepasCode { get; set; }
        public virtual tblSepasCode tblSepasCode1 { get; set; }
        public virtual tblSepasCode tblSepasCode2 { get; set; }
        public virtual tblSepasCode tblSepasCode3 { get; set; }
        public virtual tblSepasCode tblSepasCode4 { get; set; }
        public virtual tblSepasCode tblSepasCode5 { get; set; }
    }
}
