namespace BRIREVIA.UI.MessageBox
{
    /// <summary>
    /// نوع پیام
    /// </summary>
    public enum MessageBoxStyle 
    {
        /// <summary>
        /// انجام موفق عملیات
        /// </summary>
        Successfull,

        /// <summary>
        /// پیام حذف پرونده
        /// </summary>
        DeleteRecord,

        /// <summary>
        /// پیام حذف پرونده
        /// </summary>
        Delete = DeleteRecord
    }
}
