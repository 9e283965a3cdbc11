using System;

namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One transaction row for a user. paidAmount and creditAmount are long. addCredit and
    /// removeCredit are nullable flags, so null means the type sets neither.
    /// </summary>
    public class Sp_GetUserTransactions_Result
    {
        /// <summary>
        /// شماره تراکنش
        /// </summary>
        public long id { get; set; }

        /// <summary>
        /// شماره کاربر
        /// </summary>
        public int userId { get; set; }

        /// <summary>
        /// مبلغ پرداختی
        /// </summary>
        public long paidAmount { get; set; }

        /// <summary>
        /// مبلغ اعتبار
        /// </summary>
        public long creditAmount { get; set; }

        /// <summary>
        /// تاریخ تراکنش
        /// </summary>
        public string date { get; set; }

        /// <summary>
        /// شماره نوع تراکنش
        /// </summary>
        public Nullable<int> typeId { get; set; }

        /// <summary>
        /// عنوان نوع تراکنش
        /// </summary>
        public string typeTitle { get; set; }

        /// <summary>
        /// آیا اعتبار به حساب واریز شده است
        /// </summary>
        public Nullable<bool> addCredit { get; set; }

        /// <summary>
        /// آیا از حساب کاربر کسر می شود
        /// </summary>
        public Nullable<bool> removeCredit { get; set; }

        /// <summary>
        /// شماره پیگیری
        /// </summary>
        public string trackingNumber { get; set; }

        /// <summary>
        /// شماره سوال
        /// </summary>
        public int questionId { get; set; }

        /// <summary>
        /// Nullable long that binds to a column of the same name, so a NULL from the procedure maps
        /// without error.
        /// </summary>
        public Nullable<long> remainingAmount { get; set; }
    }
}
