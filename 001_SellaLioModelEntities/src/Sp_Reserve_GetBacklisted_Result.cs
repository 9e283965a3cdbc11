namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One blacklist row. The entry is keyed by national code and phone number, and date is kept as
    /// a string.
    /// </summary>
    public class Sp_Reserve_GetBacklisted_Result
    {
        /// <summary>
        /// شماره فقره سیاه
        /// </summary>
        public int id { get; set; }

        /// <summary>
        /// کد ملی
        /// </summary>
        public string nationalCode { get; set; }

        /// <summary>
        /// شماره همراه
        /// </summary>
        public string phoneNumber { get; set; }

        /// <summary>
        /// تاریخ فقره سیاه
        /// </summary>
        public string date { get; set; }
    }
}
