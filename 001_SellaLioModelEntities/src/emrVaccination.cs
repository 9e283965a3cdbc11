/*
 * Records one vaccination within an admission. It holds a description, an injection date kept both
 * as a nullable DateTime and as text, and three optional code ids.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class emrVaccination
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public string Description { get; set; }
        public Nullable<int> PlanCourse_CodeId { get; set; }
        public Nullable<int> VaccinationPlan_CodeId { get; set; }
        public Nullable<int> Vaccine_CodeId { get; set; }
        public Nullable<System.DateTime> InjectionDateEn { get; set; }
        public string InjectionDateFa { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        /// <summary>
        /// These three properties all point to tblSepasCode, and their numbered names do not show
        /// which code id each one follows.
        /// </summary>
        public virtual tblSepasCode tblSepasCode { get; set; }
        public virtual tblSepasCode tblSepasCode1 { get; set; }
        public virtual tblSepasCode tblSepasCode2 { get; set; }
    }
}
