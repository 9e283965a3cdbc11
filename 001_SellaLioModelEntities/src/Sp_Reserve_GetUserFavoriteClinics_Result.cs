/*
 * Describes one favourite clinic with its city, province, country and settings. Here the flags,
 * quotas and generate-day count are plain values, unlike the nullable members of the same names in
 * Sp_Reserve_GetUserClinics_Result. A missing value therefore reads 0 or false, and mapping from
 * that class needs `??` fallbacks.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_GetUserFavoriteClinics_Result
    {
        public int id { get; set; }
        public string title { get; set; }
        public string address { get; set; }
        public int cityId { get; set; }
        public string cityName { get; set; }
        /// <summary>
        /// provinceId is the only nullable id in this class.
        /// </summary>
        public Nullable<int> provinceId { get; set; }
        public string provinceName { get; set; }
        public int countryId { get; set; }
        public string countryName { get; set; }
        public bool isSepasActive { get; set; }
        public bool chooseAppointmentEnabled { get; set; }
        public int appointmentGenerateDays { get; set; }
        public int clinicReserveQuota { get; set; }
        public int doctorReserveQuota { get; set; }
        public string description { get; set; }
        public string workingHours { get; set; }
        public string imageUrl { get; set; }
    }
}
