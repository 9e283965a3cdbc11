using System;

namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One doctor row in a paged list. rn is the row's position in the page ordering, and RowNum
    /// carries the total record count, which lets callers page without a second query.
    /// Second-specialty fields are nullable, because a doctor may have only one speciality.
    /// </summary>
    public class Sp_Reserve_GetAllDoctors_Result
    {
        /// <summary>
        /// شماره پزشک
        /// </summary>
        public int doctorId { get; set; }

        /// <summary>
        /// شماره کاربر
        /// </summary>
        public int userId { get; set; }

        /// <summary>
        /// نام
        /// </summary>
        public string firstName { get; set; }

        /// <summary>
        /// نام خانوادگی
        /// </summary>
        public string lastName { get; set; }

        /// <summary>
        /// آدرس تصویر
        /// </summary>
        public string imageUrl { get; set; }

        /// <summary>
        /// شماره شهر
        /// </summary>
        public int cityId { get; set; }

        /// <summary>
        /// عنوان شهر
        /// </summary>
        public string cityTitle { get; set; }

        /// <summary>
        /// جنسیت
        /// </summary>
        public bool gender { get; set; }

        /// <summary>
        /// شماره تلفن همراه
        /// </summary>
        public string phoneNumber { get; set; }

        /// <summary>
        /// شماره تخصص
        /// </summary>
        public int specialityId { get; set; }

        /// <summary>
        /// عنوان تخصص
        /// </summary>
        public string specialityTitle { get; set; }

        /// <summary>
        /// شماره سطح تخصص
        /// </summary>
        public int specialityLevelId { get; set; }

        /// <summary>
        /// عنوان سطح تخصص
        /// </summary>
        public string specialityLevelTitle { get; set; }

        /// <summary>
        /// شماره بخش تخصصی دوم
        /// </summary>
        public Nullable<int> secondSpecialtyId { get; set; }

        /// <summary>
        /// عنوان بخش تخصصی دوم
        /// </summary>
        public string secondSpecialityTitle { get; set; }

        /// <summary>
        /// شماره سطح تخصص بخش دوم
        /// </summary>
        public Nullable<int> secondSpecialtyLevelId { get; set; }

        /// <summary>
        /// عنوان سطح تخصص بخش دوم
        /// </summary>
        public string secondSpecialtyLevelTitle { get; set; }

        /// <summary>
        /// تخصص پزشک
        /// </summary>
        public string specialtyArea { get; set; }

        /// <summary>
        /// ستعداد روز پنجره ارائه خدمت
        /// </summary>
        public byte forwardDay { get; set; }

        /// <summary>
        /// توضیحات
        /// </summary>
        public string description { get; set; }

        /// <summary>
        /// تعداد نوبت
        /// </summary>
        public Nullable<int> costCount { get; set; }

        /// <summary>
        /// شماره ردیف
        /// </summary>
        public Nullable<long> rn { get; set; }

        /// <summary>
        /// تعداد کل رکورد ها
        /// </summary>
        public Nullable<long> RowNum { get; set; }
    }
}
