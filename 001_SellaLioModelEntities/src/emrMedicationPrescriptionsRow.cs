/*
 * One drug line of a medication prescription, holding product, route, frequency, shape, site,
 * priority and other optional codes, with dosage, total number and free text. There are ten code
 * id properties and ten numbered tblSepasCode navigation properties beside them.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrMedicationPrescriptionsRow
    {
        public int Id { get; set; }
        public int PrescriptionId { get; set; }
        public Nullable<int> Product_CodeId { get; set; }
        public Nullable<int> Route_CodeId { get; set; }
        public Nullable<int> Frequency_CodeId { get; set; }
        public Nullable<float> Dosage { get; set; }
        public Nullable<int> Shape_CodeId { get; set; }
        public string Description { get; set; }
        public string DrugNameDescription { get; set; }
        public Nullable<int> TotalNumber { get; set; }
        public Nullable<int> ReplacedProduct_CodeId { get; set; }
        public Nullable<int> AsNeeded_CodeId { get; set; }
        public Nullable<int> Reason_CodeId { get; set; }
        public Nullable<int> Site_CodeId { get; set; }
        /// <summary>
        /// Spelled Subsituation; use the name exactly as written.
        /// </summary>
        public Nullable<int> Subsituation_CodeId { get; set; }
        public Nullable<int> Priority_CodeId { get; set; }
        public string PatientInstruction { get; set; }
        public string CheckCode { get; set; }
        /// <summary>
        /// isDelete and IsParaClinic are nullable, so each has a null state apart from false that
        /// comparisons must handle.
        /// </summary>
        public Nullable<bool> isDelete { get; set; }
        public Nullable<bool> IsParaClinic { get; set; }
    
        public virtual emrMedicationPrescription emrMedicationPrescription { get; set; }
        /// <summary>
        /// The numbered tblSepasCode properties give no hint of which code id each follows; confirm
        /// the pairing before relying on one.
        /// </summary>
        public virtual tblSepasCode tblSepasCode { get; set; }
        public virtual tblSepasCode tblSepasCode1 { get; set; }
        public virtual tblSepasCode tblSepasCode2 { get; set; }
        public virtual tblSepasCode tblSepasCode3 { get; set; }
        public virtual tblSepasCode tblSepasCode4 { get; set; }
        public virtual tblSepasCode tblSepasCode5 { get; set; }
        public virtual tblSepasCode tblSepasCode6 { get; set; }
        public virtual tblSepasCode tblSepasCode7 { get; set; }
        public virtual tblSepasCode tblSepasCode8 { get; set; }
        public virtual tblSepasCode tblSepasCode9 { get; set; }
    }
}
