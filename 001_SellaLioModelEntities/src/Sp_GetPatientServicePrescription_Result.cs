/*
 * Plain data holder for one service prescription tied to an admission, with category, intent,
 * location and status codes and titles, issue and expiry date strings, a note, doctor id and
 * repeat count.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientServicePrescription_Result
    {
        public int id { get; set; }
        public int admissionId { get; set; }
        public string hid { get; set; }
        public Nullable<int> categoryCodeId { get; set; }
        public string categoryTitle { get; set; }
        public string expiryDateEn { get; set; }
        public string expiryDateFa { get; set; }
        public string issueDateEn { get; set; }
        public string issueDateFa { get; set; }
        public Nullable<int> intentCodeId { get; set; }
        public string intentTitle { get; set; }
        public Nullable<int> locationCodeId { get; set; }
        public string locationTitle { get; set; }
        public string note { get; set; }
        public Nullable<int> doctorId { get; set; }
        /// <summary>
        /// Nullable int, so null marks no repeat count, and the count is not capped at 255 as a
        /// byte would be.
        /// </summary>
        public Nullable<int> repeats { get; set; }
        public Nullable<int> statusCodeId { get; set; }
        public string statusTitle { get; set; }
    }
}
