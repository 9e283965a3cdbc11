/*
 * A drug history entry for an admission, with two required code ids for medication and usage, each
 * 0 until set. The two same-type navigations are not tied to those ids by name.
 */
namespace SellaLio.Model.Entities
{
    public partial class emrDrugHistory
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public int Medication_CodeId { get; set; }
        public int Usage_CodeId { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        public virtual tblSepasCode tblSepasCode { get; set; }
        public virtual tblSepasCode tblSepasCode1 { get; set; }
    }
}
