/*
 * One past condition under an admission, with a required condition code, a required set date and
 * its string form, and an optional duration and age.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrPastMedicalHistory
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        /// <summary>
        /// A plain int, so an unset value reads as 0 rather than null.
        /// </summary>
        public int Condition_CodeId { get; set; }
        public System.DateTime SetDateEn { get; set; }
        public string SetDateFa { get; set; }
        public string Description { get; set; }
        public Nullable<double> SetDuration { get; set; }
        public Nullable<double> SetAge { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        public virtual tblSepasCode tblSepasCode { get; set; }
    }
}
