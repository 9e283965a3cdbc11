/*
 * Describes one appointment: clinic, doctor, reserve and service types, shift, weekday, dates,
 * time range, number, tracking number and status. Each id has a matching title string beside it.
 */
namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_GetSentAppointmentsByStatus_Result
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
        /// <summary>
        /// date, startDate, expiryDate, timeFrom and timeTo are all strings, so parse them before
        /// any date comparison or arithmetic.
        /// </summary>
        public string date { get; set; }
        public string startDate { get; set; }
        public string expiryDate { get; set; }
        public string timeFrom { get; set; }
        public string timeTo { get; set; }
        public int appointmentNumber { get; set; }
        public string trackingNumber { get; set; }
        public int statusId { get; set; }
        public string statusTitle { get; set; }
    }
}
