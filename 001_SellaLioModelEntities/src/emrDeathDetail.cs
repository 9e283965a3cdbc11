/*
 * Death details for an admission: an optional date, kept as a DateTime plus a Persian string, and
 * optional coded ids for location, ward, cause and status. The admission holds these as a
 * collection, so nothing in the type limits it to one entry per admission.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class emrDeathDetail
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public Nullable<System.DateTime> DeathDateEn { get; set; }
        public string DeathDateFa { get; set; }
        public Nullable<int> DeathLocation_CodeId { get; set; }
        public Nullable<int> HospitalWard_CodeId { get; set; }
        public Nullable<int> Cause_CodeId { get; set; }
        public Nullable<int> Status_CodeId { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        public virtual tblSepasCode tblSepasCode { get; set; }
        public virtual tblSepasCode tblSepasCode1 { get; set; }
        public virtual tblSepasCode tblSepasCode2 { get; set; }
        public virtual tblSepasCode tblSepasCode3 { get; set; }
    }
}
