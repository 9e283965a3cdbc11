/*
 * One ingredient of a medication prescription, with an amount and a maximum amount, each paired
 * with a free-text unit, plus item and role codes.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrMedicationPrescriptionsIngredient
    {
        public int Id { get; set; }
        public int PrescriptionId { get; set; }
        /// <summary>
        /// Amounts are float, so a value such as 0.1 is stored only approximately; the units are
        /// plain strings with no check on their content.
        /// </summary>
        public Nullable<float> Amount { get; set; }
        public string AmountUnit { get; set; }
        public Nullable<float> MaxAmount { get; set; }
        public string MaxAmountUnit { get; set; }
        public Nullable<int> Item_CodeId { get; set; }
        public Nullable<int> Role_CodeId { get; set; }
    
        public virtual emrMedicationPrescription emrMedicationPrescription { get; set; }
        public virtual tblSepasCode tblSepasCode { get; set; }
        public virtual tblSepasCode tblSepasCode1 { get; set; }
    }
}
