/*
 * Describes one appointment found for a work time, with the same members as the sent-appointments
 * result plus worktimeTypeId. Dates and times are strings that must be parsed before comparison.
 */
namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_GetWorktimeLastAppointment_Result
    {
        public long id { get; set; }
        public int clinicId { get; set; }
        public string clinicTitle { get; set; }
        public int doctorId { get; set; }
        public string doctorName { get; set; }
        public string doctorateNumber { get; set; }
        public int reserveTypeId { get; set; }
        public string reserveTypeTitle { get; set; }
        public int serviceTypeId { get; set; }
        public string serviceTypeTitle { get; set; }
        public int shiftId { get; set; }
        public string shiftTitle { get; set; }
        public int weekDayId { get; set; }
        public string weekDayTitle { get; set; }
        public string date { get; set; }
        public string startDate { get; set; }
        public string expiryDate { get; set; }
        public string timeFrom { get; set; }
        public string timeTo { get; set; }
        public int appointmentNumber { get; set; }
        public string trackingNumber { get; set; }
        public int statusId { get; set; }
        /// <summary>
        /// A plain int, placed between statusId and statusTitle; it reads 0 when unset.
        /// </summary>
        public int worktimeTypeId { get; set; }
        public string statusTitle { get; set; }
    }
}
