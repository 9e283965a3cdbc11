/*
 * A drug treatment saved inside a favorite set, with dosage, total dosage, drug code and generic
 * name, frequency, route, shape, a long-term value, and use start and end dates in two forms.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrSepasCodeFaverate_DrugTreatment
    {
        public int Id { get; set; }
        public Nullable<int> SepasCodeFaverateId { get; set; }
        public string Description { get; set; }
        public Nullable<double> Dosage { get; set; }
        public Nullable<double> DosageTotal { get; set; }
        public string DrugGenericName { get; set; }
        public Nullable<int> DrugName_CodeId { get; set; }
        /// <summary>
        /// Spelled Frequnecy; unlike emrMedicationOrderedReport, this class has no tblSepasCode
        /// navigation, so its codes are bare ids.
        /// </summary>
        public Nullable<int> Frequnecy_CodeId { get; set; }
        public Nullable<double> LongTerm { get; set; }
        public Nullable<int> Route_CodeId { get; set; }
        public Nullable<int> Shape_CodeId { get; set; }
        public Nullable<int> TotalNumber { get; set; }
        /// <summary>
        /// Nothing here keeps the start before the end, or keeps the string forms in step with the
        /// DateTime values.
        /// </summary>
        public Nullable<System.DateTime> UseStartDateEn { get; set; }
        public string UseStartDateFa { get; set; }
        public Nullable<System.DateTime> UseEndDateEn { get; set; }
        public string UseEndDateFa { get; set; }
    
        public virtual emrSepasCodeFaverate emrSepasCodeFaverate { get; set; }
    }
}
