/*
 * Defines a doctor's working window for a shift and weekday: from and to times, a service type,
 * the maximum number of reservations allowed, and an active flag. A row may be tied to a clinic
 * and a date, and is marked deleted through IsDeleted and DeleteDate.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class resDoctorWorkTime
    {
        public int Id { get; set; }
        public int ShiftId { get; set; }
        /// <summary>
        /// A byte, to match the byte Id of resWeekDay.
        /// </summary>
        public byte WeekDayId { get; set; }
        public int DoctorId { get; set; }
        public int AllReserveMax { get; set; }
        public bool IsActive { get; set; }
        public System.TimeSpan FromTime { get; set; }
        public System.TimeSpan ToTime { get; set; }
        public int ServiceTypeId { get; set; }
        public string Description { get; set; }
        /// <summary>
        /// VisitDate is nullable, so readers must allow rows that carry no date.
        /// </summary>
        public Nullable<System.DateTime> VisitDate { get; set; }
        public Nullable<bool> CreateByCalander { get; set; }
        public Nullable<int> ClinicId { get; set; }
        public Nullable<int> OldDoctorId { get; set; }
        public Nullable<int> UserId { get; set; }
        public bool IsDeleted { get; set; }
        public Nullable<System.DateTime> DeleteDate { get; set; }
    
        public virtual resShift resShift { get; set; }
        public virtual resWeekDay resWeekDay { get; set; }
        public virtual tblDoctor tblDoctor { get; set; }
        public virtual tblReserveServiceType tblReserveServiceType { get; set; }
    }
}
