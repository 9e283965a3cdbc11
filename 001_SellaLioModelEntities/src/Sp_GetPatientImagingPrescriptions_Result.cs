/*
 * Plain data holder for one imaging prescription tied to an admission, with issue and expiry
 * dates, a note, doctor, priority and status.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientImagingPrescriptions_Result
    {
        public int id { get; set; }
        public int admissionId { get; set; }
        public string hid { get; set; }
        /// <summary>
        /// Issue and expiry dates are strings, so this class does not check that expiry comes after
        /// issue.
        /// </summary>
        public string issueDateEn { get; set; }
        public string issueDateFa { get; set; }
        public string expiryDateEn { get; set; }
        public string expiryDateFa { get; set; }
        public string note { get; set; }
        public Nullable<int> doctorId { get; set; }
        public Nullable<int> priorityCodeId { get; set; }
        public string priorityTitle { get; set; }
        public Nullable<int> statusCodeId { get; set; }
        public string statusTitle { get; set; }
    }
}
