/*
 * Lists one cost entry: a clinic, an optional insurance and supplementary insurance, a doctor, a
 * service type and a long amount, with titles carried beside the ids.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_GetReserveServiceCosts_Result
    {
        public int id { get; set; }
        public int clinicId { get; set; }
        /// <summary>
        /// Both insurance ids can be null, while clinicId, doctorId and serviceTypeId read 0 when
        /// unset.
        /// </summary>
        public Nullable<int> insuranceId { get; set; }
        public string insuranceTitle { get; set; }
        public Nullable<int> supplementaryInsuranceId { get; set; }
        public string supplementaryInsuranceTitle { get; set; }
        public int doctorId { get; set; }
        public int serviceTypeId { get; set; }
        public string serviceTypeTitle { get; set; }
        public long amount { get; set; }
    }
}
