namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One test row for a user. date is a string, so the procedure chooses the date format and no
    /// DateTime parsing happens here.
    /// </summary>
    public class Sp_GetUserTests_Result
    {
        /// <summary>
        /// شماره آزمون
        /// </summary>
        public int id { get; set; }

        /// <summary>
        /// شماره نوع آزمون
        /// </summary>
        public int typeId { get; set; }

        /// <summary>
        /// عنوان نوع آزمون
        /// </summary>
        public string typeName { get; set; }

        /// <summary>
        /// شماره کاربر
        /// </summary>
        public int userId { get; set; }

        /// <summary>
        /// تاريخ گرفتن نتيجه آزمون
        /// </summary>
        public string date { get; set; }

        /// <summary>
        /// توضيحات آزمون کاربر
        /// </summary>
        public string description { get; set; }
    }
}
