using System;

namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One row from the appointment-lock check. CreateDate and ExpireDate are real DateTime values,
    /// unlike the string dates elsewhere, so time comparisons can be done directly. Id and LockId
    /// are separate columns; both bind by name.
    /// </summary>
    public class Sp_Reserve_CheckAppointmentLock_Result
    {
        /// <summary>
        /// شماره قفل
        /// </summary>
        public long Id { get; set; }

        /// <summary>
        /// شماره نوبت
        /// </summary>
        public long AppointmentId { get; set; }

        /// <summary>
        /// کد ملی
        /// </summary>
        public string NationalCode { get; set; }

        /// <summary>
        /// تاریخ و زمان ایجاد
        /// </summary>
        public System.DateTime CreateDate { get; set; }

        /// <summary>
        /// تاریخ و زمان انقضا
        /// </summary>
        public System.DateTime ExpireDate { get; set; }

        /// <summary>
        /// شماره تراکنش نوبت دهی
        /// </summary>
        public Nullable<long> ResTransId { get; set; }

        /// <summary>
        /// شماره قفل
        /// </summary>
        public long LockId { get; set; }
    }
}
