/*
 * Plain data shapes for appointment booking. The first holds a booked appointment with its clinic,
 * doctor, shift, date, time and status fields. The second holds a doctor's available slot with
 * shift times, capacity counts and a lock id. Dates and times are kept as strings, and neither
 * type carries serialization or validation attributes.
 */
using System.ComponentModel.DataAnnotations;

namespace SellaLio.WCF.Models
{
    /// <summary>
    /// Several ids come paired with a title field, such as clinicId with clinicTitle and statusId
    /// with statusTitle.
    /// </summary>
    public class Appointment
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
        public string dateFa { get; set; }
        public string timeFrom { get; set; }
        public string timeTo { get; set; }
        public int appointmentNumber { get; set; }
        public string trackingNumber { get; set; }
        public string startDate { get; set; }
        public string expiryDate { get; set; }
        public int statusId { get; set; }
        public string statusTitle { get; set; }
        public bool expired { get; set; }
        public long lockId { get; set; }
        public bool autoSelectAppointment { get; set; }
        public long rn { get; set; }
        public int worktimeTypeId { get; set; }

        /// <summary>
        /// Values are implicitly numbered from 0: ReadyToSend 0, Empty_Sent 1, Reserved 2, Visited
        /// 3, Canceled 4. Nothing here links them to statusId.
        /// </summary>
        public enum Status
        {
            ReadyToSend, Empty_Sent, Reserved, Visited, Canceled
        }

    }
    /// <summary>
    /// One doctor's schedule slot for a day, with shift bounds, capacity and reservation counters;
    /// weekDayId is a byte here but an int in Appointment.
    /// </summary>
    public class DoctorAppoinments
    {
        public long id { get; set; }
        public int doctorId { get; set; }
        public int shiftId { get; set; }
        public string shiftTitle { get; set; }
        public byte weekDayId { get; set; }
        public string weekDay { get; set; }
        public int allReserveMax { get; set; }

        public int emptySpots { get; set; }

        public int clinicId { get; set; }

        public string shiftFromTime { get; set; }
        public string shiftToTime { get; set; }
        public string shiftPrintNote { get; set; }

        public string dateEn { get; set; }
        public string dateFa { get; set; }
        public int dayDifference { get; set; }
        public int reserveMaxId { get; set; }
        public int reserveTypeId { get; set; }
        public string reserveTypeTitle { get; set; }
        public int serviceTypeId { get; set; }
        public string serviceTypeTitle { get; set; }
        public int reserveMax { get; set; }
        public string description { get; set; }
        public string TimeFrom { get; set; }
        public int visitDuration { get; set; }
        public long lockId { get; set; }
        public int StatusId { get; set; }
        public int AppointmentNumber { get; set; }
    }
}
