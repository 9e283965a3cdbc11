/*
 * Describes one clinic available to a user, including its settings, quotas and display text. Even
 * id is nullable, as are cityId, the flags and the quota and generate-day numbers.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_GetUserClinics_Result
    {
        public Nullable<int> id { get; set; }
        public string title { get; set; }
        public string address { get; set; }
        public Nullable<int> cityId { get; set; }
        public string cityName { get; set; }
        public Nullable<bool> isSepasActive { get; set; }
        /// <summary>
        /// typeId is the only plain int here, so it reads 0 when unset while the other numeric
        /// members read null.
        /// </summary>
        public int typeId { get; set; }
        public string typeTitle { get; set; }
        public Nullable<bool> chooseAppointmentEnabled { get; set; }
        public Nullable<int> appointmentGenerateDays { get; set; }
        /// <summary>
        /// Because the quotas are nullable, a quota comparison such as `count &lt;
        /// clinicReserveQuota` is false when the quota is null.
        /// </summary>
        public Nullable<int> clinicReserveQuota { get; set; }
        public Nullable<int> doctorReserveQuota { get; set; }
        public string description { get; set; }
        public string workingHours { get; set; }
        public string tags { get; set; }
        public string location { get; set; }
        public string imageUrl { get; set; }
    }
}
