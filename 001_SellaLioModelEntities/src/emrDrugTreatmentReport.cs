/*
 * A drug treatment entry for an admission. It holds the generic name as text, plus optional coded
 * drug name, frequency, route and shape, dosage values, a count and LongTerm. The start and end of
 * use are each kept as a nullable DateTime and a Persian string, and these do not update each
 * other. CheckCode and the nullable isDelete flag are stored per entry, and this type does not act
 * on either.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class emrDrugTreatmentReport
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public string Description { get; set; }
        public Nullable<double> Dosage { get; set; }
        public Nullable<double> DosageTotal { get; set; }
        public string DrugGenericName { get; set; }
        public Nullable<int> DrugName_CodeId { get; set; }
        public Nullable<int> Frequnecy_CodeId { get; set; }
        public Nullable<double> LongTerm { get; set; }
        public Nullable<int> Route_CodeId { get; set; }
        public Nullable<int> Shape_CodeId { get; set; }
        public Nullable<int> TotalNumber { get; set; }
        public Nullable<System.DateTime> UseStartDateEn { get; set; }
        public string UseStartDateFa { get; set; }
        public Nullable<System.DateTime> UseEndDateEn { get; set; }
        public string UseEndDateFa { get; set; }
        public string CheckCode { get; set; }
        public Nullable<bool> isDelete { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        public virtual tblSepasCode tblSepasCode { get; set; }
        public virtual tblSepasCode tblSepasCode1 { get; set; }
    }
}
