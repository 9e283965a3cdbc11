/*
 * Row shape for a provider schedule entry to be sent: clinic, doctor and doctorate number, shift,
 * weekday, the appointment date as DateTime and as AppointmentDateFA text, its time window, slot
 * count, tracking number, service name and code, and an optional booking window.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class Sepas_Get_Provider_Scheduling_List_For_Send_Result
    {
        public long Id { get; set; }
        public int ClinicId { get; set; }
        public int DoctorId { get; set; }
        public string DoctorateNumber { get; set; }
        public Nullable<int> ReserveTypeId { get; set; }
        public int ShiftId { get; set; }
        /// <summary>
        /// WeekDayId is a string here, unlike the int WeekDayId on the other scheduling rows, so it
        /// needs conversion before comparing.
        /// </summary>
        public string WeekDayId { get; set; }
        public System.DateTime AppointmentDate { get; set; }
        public string AppointmentDateFA { get; set; }
        public System.TimeSpan TimeFrom { get; set; }
        public System.TimeSpan TimeTo { get; set; }
        public int AppointmentNumber { get; set; }
        public string TrackingNumber { get; set; }
        public System.DateTime CreateDate { get; set; }
        public string Sh_Nezam { get; set; }
        public string ServiceName { get; set; }
        public string ServiceCode { get; set; }
        /// <summary>
        /// Both booking bounds are nullable, so a row may carry no booking window.
        /// </summary>
        public Nullable<System.DateTime> StartBookingDateTime { get; set; }
        public Nullable<System.DateTime> EndBookingDateTime { get; set; }
    }
}
