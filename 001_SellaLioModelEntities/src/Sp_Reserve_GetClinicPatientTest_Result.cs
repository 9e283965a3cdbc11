using System;

namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One patient electronic-form row in a paged list. rn is the row number and RowNum the total
    /// count.
    /// </summary>
    public class Sp_Reserve_GetClinicPatientTest_Result
    {
        /// <summary>
        /// شماره فرم الکتروئیکی
        /// </summary>
        public int efId { get; set; }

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
        /// تاریخ نوبت
        /// </summary>
        public string reserveDate { get; set; }

        /// <summary>
        /// نام پزشک
        /// </summary>
        public string doctorName { get; set; }

        /// <summary>
        /// نام مؤسسه
        /// </summary>
        public string hospitalName { get; set; }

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
