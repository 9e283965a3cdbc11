/*
 * A physiotherapy order with optional admission and doctor ids, a description, an expiry in two
 * forms and an owned set of emrPhysiotherapyRow items that starts empty.
 */
using System;
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public class emrPhysiotherapy
    {
        public emrPhysiotherapy()
        {
            this.emrPhysiotherapyRows = new HashSet<emrPhysiotherapyRow>();
        }
    
        public int Id { get; set; }
        /// <summary>
        /// Nullable here, unlike the int AdmissionId on the other prescription classes, so an order
        /// can exist with no admission id.
        /// </summary>
        public Nullable<int> AdmissionId { get; set; }
        public Nullable<int> DoctorId { get; set; }
        public string Description { get; set; }
        public Nullable<System.DateTime> ExpiryDateEn { get; set; }
        public string ExpiryDateFa { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        public virtual ICollection<emrPhysiotherapyRow> emrPhysiotherapyRows { get; set; }
    }
}
