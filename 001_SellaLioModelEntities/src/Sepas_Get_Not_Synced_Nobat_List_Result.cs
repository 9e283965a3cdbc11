/*
 * Row shape for an appointment not yet synced: its tracking number, the clinic, doctor, reserve
 * type, service type, shift and weekday ids, and the appointment date.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class Sepas_Get_Not_Synced_Nobat_List_Result
    {
        public long Id { get; set; }
        public string TrackingNumber { get; set; }
        public int ClinicId { get; set; }
        public int DoctorId { get; set; }
        public int ReserveTypeId { get; set; }
        public int ServiceTypeId { get; set; }
        public int ShiftId { get; set; }
        public int WeekDayId { get; set; }
        public System.DateTime AppointmentDate { get; set; }
    }
}
