/*
 * Describes one clinic in search results: address, city, settings, quotas, display text, location,
 * tags and specialities. All numbers and flags are plain values that read 0 or false when unset.
 */
namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_SearchClinics_Result
    {
        public int id { get; set; }
        public string title { get; set; }
        public string address { get; set; }
        public int cityId { get; set; }
        public string cityName { get; set; }
        public bool isSepasActive { get; set; }
        public bool chooseAppointmentEnabled { get; set; }
        public int appointmentGenerateDays { get; set; }
        public int clinicReserveQuota { get; set; }
        public int doctorReserveQuota { get; set; }
        public string description { get; set; }
        public string workingHours { get; set; }
        public string imageUrl { get; set; }
        public string location { get; set; }
        public string tags { get; set; }
        /// <summary>
        /// A single string rather than a collection, so any splitting into separate specialities
        /// happens outside this class.
        /// </summary>
        public string specialities { get; set; }
    }
}
