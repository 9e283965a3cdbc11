/*
 * A clinical finding for an admission, with a coded finding, a severity ordinal and free text.
 * SetDateEn is a required DateTime, so it reads DateTime.MinValue until assigned. SetAge and
 * SetDuration are nullable doubles whose units are not stated here.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class emrClinicalFindingGeneral
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public System.DateTime SetDateEn { get; set; }
        public string SetDateFa { get; set; }
        public string Description { get; set; }
        public Nullable<int> Finding_CodeId { get; set; }
        public Nullable<int> Severity_OrdinId { get; set; }
        public Nullable<double> SetAge { get; set; }
        public Nullable<double> SetDuration { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        public virtual tblSepasCode tblSepasCode { get; set; }
        public virtual tblSepasOrdinal tblSepasOrdinal { get; set; }
    }
}
