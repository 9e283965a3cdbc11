using System;

namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One patient row for a clinic, in a paged list. resId and doctorId are nullable, so a patient
    /// can appear without a linked reservation or doctor. rn is the row number and RowNum the total
    /// count.
    /// </summary>
    public class Sp_Reserve_GetClinicPatients_Result
    {
        /// <summary>
        /// شماره کاربر
        /// </summary>
        public int userId { get; set; }

        /// <summary>
        /// نام کاربری
        /// </summary>
        public string username { get; set; }

        /// <summary>
        /// نام و نام خانوادگی
        /// </summary>
        public string fullName { get; set; }

        /// <summary>
        /// کد ملی
        /// </summary>
        public string nationalCode { get; set; }

        /// <summary>
        /// شماره همراه
        /// </summary>
        public string phoneNumber { get; set; }

        /// <summary>
        /// جنسیت
        /// </summary>
        public Nullable<bool> gender { get; set; }

        /// <summary>
        /// تاریخ تولد
        /// </summary>
        public string birthDay { get; set; }

        /// <summary>
        /// آدرس تصویر
        /// </summary>
        public string imagePath { get; set; }

        /// <summary>
        /// شماره شهر
        /// </summary>
        public int cityId { get; set; }

        /// <summary>
        /// عنوان شهر
        /// </summary>
        public string city { get; set; }

        /// <summary>
        /// شماره تراکنش نوبت دهی
        /// </summary>
        public Nullable<long> resId { get; set; }

        /// <summary>
        /// تاریخ نوبت
        /// </summary>
        public string reserveDate { get; set; }

        /// <summary>
        /// شماره نوع پذیرش
        /// </summary>
        public int admissionTypeId { get; set; }

        /// <summary>
        /// عنوان نوع پذیرش
        /// </summary>
        public string admissionTypeTitle { get; set; }

        /// <summary>
        /// شماره پزشک پذیرنده
        /// </summary>
        public Nullable<int> doctorId { get; set; }

        /// <summary>
        /// نام و نام خانوادگی پزشک پذیرنده
        /// </summary>
        public string doctorName { get; set; }

        /// <summary>
        /// شماره سطر
        /// </summary>
        public Nullable<long> rn { get; set; }

        /// <summary>
        /// تعداد کل رکورد ها
        /// </summary>
        public Nullable<long> RowNum { get; set; }
    }
}
