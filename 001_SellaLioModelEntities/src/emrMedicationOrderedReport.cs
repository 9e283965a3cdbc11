/*
 * One reported medication under an admission, with drug code and generic name, dosage, frequency,
 * route, shape, total number and a date kept in two forms.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrMedicationOrderedReport
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public Nullable<System.DateTime> DateEn { get; set; }
        public string DateFa { get; set; }
        /// <summary>
        /// Spelled Dercription; any code that reads or writes the description must use this exact
        /// name.
        /// </summary>
        public string Dercription { get; set; }
        /// <summary>
        /// Dosage and LongTerm are double here, while emrMedicationPrescriptionsRow.Dosage is
        /// float, so copying a value there needs an explicit cast and keeps only about seven
        /// significant digits.
        /// </summary>
        public Nullable<double> Dosage { get; set; }
        public string DrugGenericName { get; set; }
        public Nullable<int> DrugName_CodeId { get; set; }
        public Nullable<int> Frequency_CodeId { get; set; }
        public Nullable<double> LongTerm { get; set; }
        public Nullable<int> Route_CodeId { get; set; }
        public Nullable<int> Shape_CodeId { get; set; }
        public Nullable<int> TotalNumber { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        public virtual tblSepasCode tblSepasCode { get; set; }
        public virtual tblSepasCode tblSepasCode1 { get; set; }
        public virtual tblSepasCode tblSepasCode2 { get; set; }
        public virtual tblSepasCode tblSepasCode3 { get; set; }
    }
}
