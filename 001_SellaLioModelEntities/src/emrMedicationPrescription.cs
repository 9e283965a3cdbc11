/*
 * Describes a medication prescription for an admission, with an issue date, an expiry date, a
 * repeat count and two owned sets: ingredients and drug rows.
 */
using System;
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public class emrMedicationPrescription
    {
        /// <summary>
        /// Both sets start empty, so a new prescription can take rows and ingredients without null
        /// checks.
        /// </summary>
        public emrMedicationPrescription()
        {
            this.emrMedicationPrescriptionsIngredients = new HashSet<emrMedicationPrescriptionsIngredient>();
            this.emrMedicationPrescriptionsRows = new HashSet<emrMedicationPrescriptionsRow>();
        }
    
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public string HID { get; set; }
        public Nullable<int> DoctorId { get; set; }
        public Nullable<System.DateTime> DateEn { get; set; }
        public string DateFa { get; set; }
        public Nullable<System.DateTime> ExpireDateEn { get; set; }
        public string ExpireDateFa { get; set; }
        /// <summary>
        /// A byte, so it holds 0 to 255; an unchecked cast from a larger int wraps around, so
        /// (byte)300 gives 44.
        /// </summary>
        public Nullable<byte> Repeats { get; set; }
        public string Description { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        public virtual ICollection<emrMedicationPrescriptionsIngredient> emrMedicationPrescriptionsIngredients { get; set; }
        public virtual ICollection<emrMedicationPrescriptionsRow> emrMedicationPrescriptionsRows { get; set; }
    }
}
