using System;

namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One cancellation row in a paged list. rn is the row number and RowNum the total count.
    /// doctorId, reserveTypeId and serviceId are nullable, so a cancelled reservation may lack
    /// them. canceledBy is a single preformatted string, not a structured value.
    /// </summary>
    public class Sp_Reserve_GetCanceledReserves_Result
    {
        /// <summary>
        /// شماره تراکنش کنسلی
        /// </summary>
        public long id { get; set; }

        /// <summary>
        /// تاریخ کنسلی
        /// </summary>
        public string cancelDate { get; set; }

        /// <summary>
        /// شرح کنسلی
        /// </summary>
        public string reason { get; set; }

        /// <summary>
        /// شماره کاربری که کنسل کرده است
        /// </summary>
        public int userId { get; set; }

        /// <summary>
        /// نام و نام خانوادگی و شماره نوبت دهی کاربر کنسل کننده
        /// </summary>
        public string canceledBy { get; set; }

        /// <summary>
        /// شماره تراکنش نوبت دهی
        /// </summary>
        public long resTransactionId { get; set; }

        /// <summary>
        /// نام
        /// </summary>
        public string firstName { get; set; }

        /// <summary>
        /// نام خانوادگی
        /// </summary>
        public string lastName { get; set; }

        /// <summary>
        /// کد ملی
        /// </summary>
        public string nationalCode { get; set; }

        /// <summary>
        /// شماره پزشک
        /// </summary>
        public Nullable<int> doctorId { get; set; }

        /// <summary>
        /// نام و نام خانوادگی پزشک
        /// </summary>
        public string doctorFullName { get; set; }

        /// <summary>
        /// تاریخ نوبت
        /// </summary>
        public string reserveDate { get; set; }

        /// <summary>
        /// شماره نوع نوبت
        /// </summary>
        public Nullable<int> reserveTypeId { get; set; }

        /// <summary>
        /// نوع نوبت
        /// </summary>
        public string reserveTypeTitle { get; set; }

        /// <summary>
        /// شماره نوبت
        /// </summary>
        public Nullable<int> serviceId { get; set; }

        /// <summary>
        /// عنوان نوبت
        /// </summary>
        public string serviceTitle { get; set; }

        /// <summary>
        /// کد خدمت
        /// </summary>
        public string serviceCode { get; set; }

        /// <summary>
        /// شماره سطر
        /// </summary>
        public Nullable<long> rn { get; set; }

        /// <summary>
        /// تعداد کل سطر ها
        /// </summary>
        public Nullable<long> RowNum { get; set; }
    }
}
