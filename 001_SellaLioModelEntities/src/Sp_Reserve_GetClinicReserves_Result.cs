using System;

namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One reservation row for a clinic, joining payment, appointment source, doctor work time and
    /// cancellation data. The payment, cancellation and refund ids are non-nullable longs, so the
    /// procedure must supply a value even for reservations that were never paid or cancelled.
    /// cancelable is a count of days, not a flag. weekdayId is a byte.
    /// </summary>
    public class Sp_Reserve_GetClinicReserves_Result
    {
        /// <summary>
        /// شماره نوبت
        /// </summary>
        public long id { get; set; }

        /// <summary>
        /// شماره کاربر
        /// </summary>
        public int userId { get; set; }

        /// <summary>
        /// تاریخ اعتبار بیمه
        /// </summary>
        public string insuranceDate { get; set; }

        /// <summary>
        /// آیا بیمه گر شده است
        /// </summary>
        public bool isCheckInsurance { get; set; }

        /// <summary>
        /// نرخ بیمه
        /// </summary>
        public Nullable<long> Cost { get; set; }

        /// <summary>
        /// کد ملی
        /// </summary>
        public string nationalCode { get; set; }

        /// <summary>
        /// نام
        /// </summary>
        public string firstName { get; set; }

        /// <summary>
        /// نام خانوادگی
        /// </summary>
        public string lastName { get; set; }

        /// <summary>
        /// نام پدر
        /// </summary>
        public string fatherName { get; set; }

        /// <summary>
        /// شماره همراه
        /// </summary>
        public string phoneNumber { get; set; }

        /// <summary>
        /// بیماری کاربر
        /// </summary>
        public string disease { get; set; }

        /// <summary>
        /// شماره بیمه
        /// </summary>
        public int insuranceId { get; set; }

        /// <summary>
        /// عنوان بیمه
        /// </summary>
        public string insuranceTitle { get; set; }

        /// <summary>
        /// شماره بیمه
        /// </summary>
        public string insuranceNumber { get; set; }

        /// <summary>
        /// شماره مطب
        /// </summary>
        public Nullable<int> clinicId { get; set; }

        /// <summary>
        /// عنوان مطب
        /// </summary>
        public string clinicTitle { get; set; }

        /// <summary>
        /// شماره پزشک
        /// </summary>
        public Nullable<int> doctorId { get; set; }

        /// <summary>
        /// نام و نام خانوادگی پزشک
        /// </summary>
        public string doctorFullName { get; set; }

        /// <summary>
        /// شماره شهر
        /// </summary>
        public int cityId { get; set; }

        /// <summary>
        /// عنوان شهر
        /// </summary>
        public string cityTitle { get; set; }

        /// <summary>
        /// شماره نوع نوبت دهی
        /// </summary>
        public int reserveTypeId { get; set; }

        /// <summary>
        /// عنوان نوع نوبت دهی
        /// </summary>
        public string reserveTypeTitle { get; set; }

        /// <summary>
        /// شماره نوع نوبت
        /// </summary>
        public int serviceTypeId { get; set; }

        /// <summary>
        /// عنوان نوع نوبت
        /// </summary>
        public string serviceTypeTitle { get; set; }

        /// <summary>
        /// کد خدمت
        /// </summary>
        public string serviceCode { get; set; }

        /// <summary>
        /// شماره شیفت
        /// </summary>
        public int shiftId { get; set; }

        /// <summary>
        /// عنوان شیفت
        /// </summary>
        public string shiftTitle { get; set; }

        /// <summary>
        /// زمان شیفت
        /// </summary>
        public string shiftTime { get; set; }

        /// <summary>
        /// شماره روز هفته
        /// </summary>
        public byte weekdayId { get; set; }

        /// <summary>
        /// تاریخ نوبت
        /// </summary>
        public string reserveDate { get; set; }

        /// <summary>
        /// قابلیت لغو بر حسب روز
        /// </summary>
        public int cancelable { get; set; }

        /// <summary>
        /// تاریخ ساخت نوبت
        /// </summary>
        public string date { get; set; }

        /// <summary>
        /// شماره ردیف
        /// </summary>
        public Nullable<long> rn { get; set; }

        /// <summary>
        /// شماره تراکنش پرداخت
        /// </summary>
        public long transactionId { get; set; }

        /// <summary>
        /// شماره تراکنش نوبت دهی
        /// </summary>
        public long resTransactionId { get; set; }

        /// <summary>
        /// شماره پرداخت
        /// </summary>
        public long paymentId { get; set; }

        /// <summary>
        /// کد منبع نوبت
        /// </summary>	
        public long appointmentId { get; set; }

        /// <summary>
        /// کد وضعیت
        /// </summary>
        public int statusId { get; set; }

        /// <summary>
        /// عنوان وضعیت
        /// </summary>
        public string statusTitle { get; set; }

        /// <summary>
        /// شماره پیگیری منبع نوبت 1
        /// </summary>
        public string appointmentTrackingNumber { get; set; }

        /// <summary>
        /// زمان شروع
        /// </summary>
        public string timeFrom { get; set; }

        /// <summary>
        /// زمان پایان
        /// </summary>
        public string timeTo { get; set; }

        /// <summary>
        ///  گنجایش بازه ویزیت نوع عنوان تعداد قابل پذیرش در بازه
        /// </summary>
        public int workTimeTypeCapacity { get; set; }

        /// <summary>
        /// شماره بازه زمانی پزشک
        /// </summary>
        public int doctorWorktimeId { get; set; }

        /// <summary>
        /// شماره نوع وضعیت بازه زمانی پزشک
        /// </summary>
        public int doctorWorktimeTypeId { get; set; }

        /// <summary>
        /// کد پیگیری
        /// </summary>
        public string trackingCode { get; set; }

        /// <summary>
        /// شماره نوبت
        /// </summary>
        public int ticketNumber { get; set; }

        /// <summary>
        /// آیا پرداخت شده است
        /// </summary>
        public bool isPaid { get; set; }

        /// <summary>
        /// مبلغ پرداختی
        /// </summary>
        public Nullable<long> paidPrice { get; set; }

        /// <summary>
        /// مبلغ اعتبار مصرفی
        /// </summary>
        public long creditUsed { get; set; }

        /// <summary>
        /// Binds by name to the payment reference column. It is a string, so no numeric parsing
        /// happens here.
        /// </summary>
        public string paymentRefId { get; set; }

        /// <summary>
        /// نتیجه عملیات پرداخت
        /// </summary>
        public string paymentResultMessage { get; set; }

        /// <summary>
        /// شماره لیست کنسلی
        /// </summary>
        public long cancelId { get; set; }

        /// <summary>
        /// شرح کنسلی
        /// </summary>
        public string cancelReason { get; set; }

        /// <summary>
        /// تاریخ کنسلی
        /// </summary>
        public string cancelDate { get; set; }

        /// <summary>
        /// شماره کاربری که کنسل کرده است
        /// </summary>
        public int cancelUserId { get; set; }

        /// <summary>
        /// نام و نام خانوادگی/نام کاربری/شماره نوبت دهی که نوبت را کنسل کرده است
        /// </summary>
        public string canceledBy { get; set; }

        /// <summary>
        /// شماره تراکنش حذف
        /// </summary>
        public long cancelTransactionId { get; set; }

        /// <summary>
        /// شماره تراکنش بازگشت وجه
        /// </summary>
        public long refundTransactionId { get; set; }

        /// <summary>
        /// شماره تراکنش بازگشت وجه
        /// </summary>
        public long refundId { get; set; }

        /// <summary>
        /// Nullable row position within the paged result.
        /// </summary>
        public Nullable<long> rowNum { get; set; }

        /// <summary>
        /// Non-nullable int that binds to a column of the same name, so the procedure must always
        /// return it.
        /// </summary>
        public int totalRow { get; set; }
    }
}
