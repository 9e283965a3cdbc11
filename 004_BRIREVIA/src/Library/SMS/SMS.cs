#pragma warning disable 1591
using BRIREVIA.ralviraSMSService;

namespace BRIREVIA.Library.SMS
{
    /// <summary>
    /// نوع تعیین یک پیام خوانده شده یا نشده
    /// </summary>
    public enum MessageType
    {
        /// <summary>
        ///  خوانده شده
        /// </summary>
        Read,

        /// <summary>
        /// خوانده نشده
        /// </summary>
        UnRead
    }  

    /// <summary>
    ///  وضعیت ارسال یک پیام
    /// </summary>
    public enum DeliveryStatus
    {
        /// <summary>
        /// ارسال شده به مخابرات
        /// </summary>
        ارسال_شده_به_مخابرات,
        
        /// <summary>
        /// رسیده به گوشی 
        /// </summary>
        رسیده_به_گوشی,

        /// <summary>
        /// نرسیده به گوشی
        /// </summary>
        نرسیده_به_گوشی,

        /// <summary>
        /// خطای مخابراتی
        /// </summary>
        خطای_مخابراتی,

        /// <summary>
        /// خطای نامشخص
        /// </summary>
        خطای_نامشخص = 5,

        /// <summary>
        /// رسیده به مخابرات
        /// </summary>
        رسیده_به_مخابرات = 8,

        /// <summary>
        /// نرسیده به مخابرات
        /// </summary>
        نرسیده_به_مخابرات = 16,

        /// <summary>
        /// نامشخص
        /// </summary>
        نامشخص = 100
    }
}
