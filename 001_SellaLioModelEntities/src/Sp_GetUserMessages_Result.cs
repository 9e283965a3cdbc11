using System;

namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One row returned by the user-messages stored procedure. Entity Framework maps result columns
    /// onto these properties by name, so renaming a property or changing its type breaks the
    /// mapping. fromUserId and typeId are nullable because the procedure may return NULL for them.
    /// Every int and bool here is non-nullable, so a NULL in such a column makes materialization
    /// fail.
    /// </summary>
    public class Sp_GetUserMessages_Result
    {
        /// <summary>
        /// شماره پيام
        /// </summary>
        public int id { get; set; }

        /// <summary>
        /// شماره پيام کاربر
        /// </summary>
        public int userMessageId { get; set; }

        /// <summary>
        /// تاريخ ارسال پيام
        /// </summary>
        public string date { get; set; }

        /// <summary>
        /// متن پيام
        /// </summary>
        public string body { get; set; }

        /// <summary>
        /// نوع پيام
        /// </summary>
        public Nullable<int> typeId { get; set; }

        /// <summary>
        /// آدرس تصوير
        /// </summary>
        public string imageUrl { get; set; }

        /// <summary>
        /// شماره مطلب
        /// </summary>
        public int postId { get; set; }

        /// <summary>
        /// عنوان مطلب
        /// </summary>
        public string postTitle { get; set; }

        /// <summary>
        /// آيا ديده شده است
        /// </summary>
        public bool isSeen { get; set; }

        /// <summary>
        /// شماره کاربر ارسال کننده
        /// </summary>
        public Nullable<int> fromUserId { get; set; }

        /// <summary>
        /// نام و نام خانوادگی کاربر ارسال کننده
        /// </summary>
        public string senderFullName { get; set; }

        /// <summary>
        /// شماره کاربر دريافت کننده
        /// </summary>
        public int toUserId { get; set; }

        /// <summary>
        /// نام و نام خانوادگی کاربر دريافت کننده
        /// </summary>
        public string recieverFullName { get; set; }
    }
}
