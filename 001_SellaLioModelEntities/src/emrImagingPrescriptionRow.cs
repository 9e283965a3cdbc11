/*
 * One line of an imaging prescription, pointing back to its parent by PrescriptionId and naming
 * its service, detail, body site and laterality through optional code ids.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrImagingPrescriptionRow
    {
        public int Id { get; set; }
        public int PrescriptionId { get; set; }
        public Nullable<int> Service_CodeId { get; set; }
        public string Note { get; set; }
        public Nullable<int> ServiceDetail_CodeId { get; set; }
        public Nullable<int> BodySite_CodeId { get; set; }
        public Nullable<int> Laterality_CodeId { get; set; }
        public string PatientInstruction { get; set; }
        public Nullable<int> Count { get; set; }
        public string CheckCode { get; set; }
        /// <summary>
        /// Nullable, so a row can be true, false or null; a test written as isDelete == true treats
        /// null as not deleted.
        /// </summary>
        public Nullable<bool> isDelete { get; set; }
    
        public virtual emrImagingPrescription emrImagingPrescription { get; set; }
        public virtual tblSepasCode tblSepasCode { get; set; }
        public virtual tblSepasCode tblSepasCode1 { get; set; }
        public virtual tblSepasCode tblSepasCode2 { get; set; }
        public virtual tblSepasCode tblSepasCode3 { get; set; }
    }
}
