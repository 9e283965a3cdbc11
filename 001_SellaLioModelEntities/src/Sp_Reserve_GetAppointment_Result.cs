namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One appointment slot. date, startDate, expiryDate, timeFrom and timeTo are all strings, so
    /// any comparison of them depends on the format the procedure emits, not on DateTime semantics.
    /// Every id field is non-nullable, so each joined lookup must resolve.
    /// </summary>
    public class Sp_Reserve_GetAppointment_Result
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
    }
}
