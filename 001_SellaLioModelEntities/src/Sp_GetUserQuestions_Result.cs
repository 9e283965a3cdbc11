using System;

namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One row from the user-questions procedure. Properties bind to columns by name. The counts
    /// are Nullable&lt;int&gt; so a NULL aggregate still maps, and callers must treat null as "no
    /// value", not zero. consultantUserId and lockedUserId are plain int, so the procedure has to
    /// return a value for them even when no consultant or lock exists.
    /// </summary>
    public class Sp_GetUserQuestions_Result
    {
        /// <summary>
        /// شماره سوال
        /// </summary>
        public int id { get; set; }

        /// <summary>
        /// شماره کاربر
        /// </summary>
        public int userId { get; set; }

        /// <summary>
        /// شماره موضوع سوال
        /// </summary>
        public int subjectId { get; set; }

        /// <summary>
        /// موضوع سوال
        /// </summary>
        public string Subject { get; set; }

        /// <summary>
        /// عنوان سوال
        /// </summary>
        public string title { get; set; }

        /// <summary>
        /// متن سوال
        /// </summary>
        public string text { get; set; }

        /// <summary>
        /// تاريخ ارسال سوال
        /// </summary>
        public string date { get; set; }

        /// <summary>
        /// هزينه سوال
        /// </summary>
        public long price { get; set; }

        /// <summary>
        /// تعداد بازديد
        /// </summary>
        public Nullable<int> visitCount { get; set; }

        /// <summary>
        /// آيا سوال پرسيده شده ناشناس است
        /// </summary>
        public bool isAnonymous { get; set; }

        /// <summary>
        /// سن کاربر سوال پرسيده شده
        /// </summary>
        public int age { get; set; }

        /// <summary>
        /// آدرس تصوير کاربر
        /// </summary>
        public string imageUrl { get; set; }

        /// <summary>
        /// تعداد پسند
        /// </summary>
        public Nullable<int> likeCount { get; set; }

        /// <summary>
        /// تعداد ديدگاه
        /// </summary>
        public Nullable<int> commentCount { get; set; }

        /// <summary>
        /// تعداد پاسخ
        /// </summary>
        public Nullable<int> answerCount { get; set; }

        /// <summary>
        /// تعداد پاسخ ديده شده
        /// </summary>
        public Nullable<int> readAnswerCount { get; set; }

        /// <summary>
        /// تعداد پيشنهاد هزينه
        /// </summary>
        public Nullable<int> offerCount { get; set; }

        /// <summary>
        /// تعداد پيشنهاد هزينه انتخاب شده
        /// </summary>
        public Nullable<int> selectedOfferCount { get; set; }

        /// <summary>
        /// شماره مشاور
        /// </summary>
        public int consultantUserId { get; set; }

        /// <summary>
        /// قفل است
        /// </summary>
        public bool locked { get; set; }

        /// <summary>
        /// شماره کاربر قفل کننده
        /// </summary>
        public int lockedUserId { get; set; }

        /// <summary>
        /// Binds to a column of the same name. Because it is a non-nullable bool, a NULL from the
        /// procedure makes materialization fail.
        /// </summary>
        public bool isConfirmed { get; set; }
    }
}
