using System;

namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One admission row. Only admittingDoctorId, referringDoctorId, insuranceId and reasonId are
    /// nullable. attendingDoctorId is plain int, so the procedure must always return it. dateEn and
    /// dateFa hold the same admission date as two separately formatted strings.
    /// </summary>
    public class Sp_Reserve_GetAdmission_Result
    {
        /// <summary>
        /// شماره پذیرش
        /// </summary>
        public int id { get; set; }

        /// <summary>
        /// شماره مرکز درمانی
        /// </summary>
        public int hospitalId { get; set; }

        /// <summary>
        /// شماره بخش/مطب
        /// </summary>
        public int clinicId { get; set; }

        /// <summary>
        /// عنوان بخش/مطب
        /// </summary>
        public string clinicTitle { get; set; }

        /// <summary>
        /// شماره کاربر
        /// </summary>
        public int userId { get; set; }

        /// <summary>
        /// تام و نام خانوادگی کاربر
        /// </summary>
        public string userFullName { get; set; }

        /// <summary>
        /// کد ملی
        /// </summary>
        public string NationalCode { get; set; }

        /// <summary>
        /// شماره پرونده الکترونیک ملی
        /// </summary>
        public string hID { get; set; }

        /// <summary>
        /// شماره بیمه
        /// </summary>
        public Nullable<int> insuranceId { get; set; }

        /// <summary>
        /// تاریخ میلادی
        /// </summary>
        public string dateEn { get; set; }

        /// <summary>
        /// تاریخ فارسی
        /// </summary>
        public string dateFa { get; set; }

        /// <summary>
        /// شماره نوع پذیرش
        /// </summary>
        public int admissionTypeId { get; set; }

        /// <summary>
        /// نوع پذیرش
        /// </summary>
        public string admissionType { get; set; }

        /// <summary>
        /// شماره پزشک سرکشیک
        /// </summary>
        public int attendingDoctorId { get; set; }

        /// <summary>
        /// نام و نام خانوادگی پزشک سرکشیک
        /// </summary>
        public string attendingDoctorName { get; set; }

        /// <summary>
        /// شماره پزشک پذیرنده
        /// </summary>
        public Nullable<int> admittingDoctorId { get; set; }

        /// <summary>
        /// نام و نام خانوادگی پزشک پذیرنده
        /// </summary>
        public string admittingDoctorName { get; set; }

        /// <summary>
        /// شماره پزشک ارجاع دهنده
        /// </summary>
        public Nullable<int> referringDoctorId { get; set; }

        /// <summary>
        /// نام و نام خانوادگی پزشک ارجاع دهنده
        /// </summary>
        public string referringDoctorName { get; set; }

        /// <summary>
        /// شماره پرونده پزشک
        /// </summary>
        public string medicalRecordNumber { get; set; }

        /// <summary>
        /// شماره علت پذیرش
        /// </summary>
        public Nullable<int> reasonId { get; set; }

        /// <summary>
        /// علت پذیرش
        /// </summary>
        public string reasonForEncounter { get; set; }

        /// <summary>
        /// Binds to a date column that is separate from dateEn and dateFa.
        /// </summary>
        public string date { get; set; }

        /// <summary>
        /// Nullable, so an admission with no linked reservation transaction still maps.
        /// </summary>
        public long? resTransactionId { get; set; }
    }
}
