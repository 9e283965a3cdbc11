using System;

namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One score row for a user. It carries foreign keys to the several sources that can award
    /// points: form answers, tests and electronic forms. Those keys are non-nullable ints, so the
    /// procedure must return a value for each one even when that source does not apply. Only the
    /// coupon fields are nullable.
    /// </summary>
    public class Sp_GetUserScores_Result
    {
        /// <summary>
        /// شماره امتياز
        /// </summary>
        public int id { get; set; }

        /// <summary>
        /// شماره کاربر
        /// </summary>
        public int userId { get; set; }

        /// <summary>
        /// شماره کلینیک
        /// </summary>
        public int clinicId { get; set; }

        /// <summary>
        /// عنوان کلینیک
        /// </summary>
        public string clinicTitle { get; set; }

        /// <summary>
        /// شماره عمل
        /// </summary>
        public int actionId { get; set; }

        /// <summary>
        /// عنوان عمل
        /// </summary>
        public string actionTitle { get; set; }

        /// <summary>
        /// کد عمل
        /// </summary>
        public string actionCode { get; set; }

        /// <summary>
        /// مبلغ امتياز
        /// </summary>
        public int amount { get; set; }

        /// <summary>
        /// تاريخ ايجاد امتياز
        /// </summary>
        public string createDate { get; set; }

        /// <summary>
        /// تاريخ تخصيص امتياز
        /// </summary>
        public string assignDate { get; set; }

        /// <summary>
        /// شماره تراکنش
        /// </summary>
        public long transactionId { get; set; }

        /// <summary>
        /// شماره فرم پویا
        /// </summary>
        public int formId { get; set; }

        /// <summary>
        /// شماره پاسخ کاربر در فرم پویا
        /// </summary>
        public int formUserAnswerId { get; set; }

        /// <summary>
        /// شماره آزمون
        /// </summary>
        public int testId { get; set; }

        /// <summary>
        /// شماره نتیجه آزمون
        /// </summary>
        public int testResultId { get; set; }

        /// <summary>
        /// شماره فرم الکترونیکی
        /// </summary>
        public int emrFormId { get; set; }

        /// <summary>
        /// آیا کد تخفیف دریافت شده است
        /// </summary>
        public Nullable<bool> isCouponReceived { get; set; }

        /// <summary>
        /// شماره کد تخفیف
        /// </summary>
        public Nullable<int> couponId { get; set; }

        /// <summary>
        /// کد تخفیف
        /// </summary>
        public string couponCode { get; set; }
    }
}
