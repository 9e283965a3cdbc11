using System;

namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One appointment row in a clinic's paged list. It has the same shape as the
    /// single-appointment result, plus expired and rn. expired is nullable, so null must not be
    /// read as "not expired" without a decision.
    /// </summary>
    public class Sp_Reserve_GetClinicAppointments_Result
    {
        /// <summary>
        /// شماره نوبت
        /// </summary>
        public long id { get; set; }

        /// <summary>
        /// شماره مطب
        /// </summary>
        public int clinicId { get; set; }

        /// <summary>
        /// عنوان مطب
        /// </summary>
        public string clinicTitle { get; set; }

        /// <summary>
        /// شماره پزشک
        /// </summary>
        public int doctorId { get; set; }

        /// <summary>
        /// نام و نام خانوادگی پزشک
        /// </summary>
        public string doctorName { get; set; }

        /// <summary>
        /// شماره پروانه پزشکی
        /// 
        /// </summary>
        public string doctorateNumber { get; set; }

        /// <summary>
        /// شماره نوع نوبت دهی
        /// </summary>
        public int reserveTypeId { get; set; }

        /// <summary>
        /// عنوان نوع نوبت دهی
        /// </summary>
        public string reserveTypeTitle { get; set; }

        /// <summary>
        /// شماره نوع ويزيت
        /// </summary>
        public int serviceTypeId { get; set; }

        /// <summary>
        /// عنوان نوع ويزيت
        /// </summary>
        public string serviceTypeTitle { get; set; }

        /// <summary>
        /// شماره شيفت
        /// </summary>
        public int shiftId { get; set; }

        /// <summary>
        /// عنوان شيفت
        /// </summary>
        public string shiftTitle { get; set; }

        /// <summary>
        /// شماره روز هفته
        /// </summary>
        public int weekDayId { get; set; }

        /// <summary>
        /// عنوان روز هفته
        /// </summary>
        public string weekDayTitle { get; set; }

        /// <summary>
        /// تاریخ مرجع
        /// </summary>
        public string date { get; set; }

        /// <summary>
        /// تاریخ شروع
        /// </summary>
        public string startDate { get; set; }

        /// <summary>
        /// تاریخ انقضاء
        /// </summary>
        public string expiryDate { get; set; }

        /// <summary>
        /// زمان شروع
        /// </summary>
        public string timeFrom { get; set; }

        /// <summary>
        /// زمان پایان
        /// </summary>
        public string timeTo { get; set; }

        /// <summary>
        /// شماره نوبت
        /// </summary>
        public int appointmentNumber { get; set; }

        /// <summary>
        /// شماره پیگیری
        /// </summary>
        public string trackingNumber { get; set; }

        /// <summary>
        /// شماره وضعیت
        /// </summary>
        public int statusId { get; set; }

        /// <summary>
        /// عنوان وضعیت
        /// </summary>
        public string statusTitle { get; set; }

        /// <summary>
        /// نوبت منقضی شده است
        /// </summary>
        public Nullable<bool> expired { get; set; }

        /// <summary>
        /// شماره سطر
        /// </summary>
        public Nullable<long> rn { get; set; }
    }
}
