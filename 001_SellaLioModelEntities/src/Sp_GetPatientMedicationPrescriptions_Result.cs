/*
 * Plain data holder for one medication prescription tied to an admission, with doctor id, issue
 * and expiry date strings, and a repeat count.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientMedicationPrescriptions_Result
    {
        public int id { get; set; }
        public int admissionId { get; set; }
        public string hid { get; set; }
        public Nullable<int> doctorId { get; set; }
        public string dateEn { get; set; }
        public string dateFa { get; set; }
        public string expireDateEn { get; set; }
        public string expireDateFa { get; set; }
        /// <summary>
        /// Nullable byte, so repeats is either null or a value from 0 to 255.
        /// </summary>
        public Nullable<byte> repeats { get; set; }
    }
}
