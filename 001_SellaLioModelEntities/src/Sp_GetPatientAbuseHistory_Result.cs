/*
 * Plain data holder for one substance-use history row tied to an admission, with each coded field
 * paired with its title.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientAbuseHistory_Result
    {
        public int id { get; set; }
        public int admissionId { get; set; }
        public Nullable<int> durationCodeId { get; set; }
        public string durationTitle { get; set; }
        public Nullable<double> amountOfAbuse { get; set; }
        public string quitDateEn { get; set; }
        /// <summary>
        /// Quit and start dates each come as separate En and Fa strings, and nothing here keeps the
        /// pair in step.
        /// </summary>
        public string quitDateFa { get; set; }
        public string startDateEn { get; set; }
        public string startDateFa { get; set; }
        public Nullable<int> substanceTypeCodeId { get; set; }
        public string substanceTypeTitle { get; set; }
    }
}
