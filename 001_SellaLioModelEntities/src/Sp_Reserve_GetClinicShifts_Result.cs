namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One clinic shift. fromTime and toTime are strings, so ordering depends on the format the
    /// procedure emits.
    /// </summary>
    public class Sp_Reserve_GetClinicShifts_Result
    {
        /// <summary>
        /// شماره شیفت
        /// </summary>
        public int id { get; set; }

        /// <summary>
        /// شماره مطب
        /// </summary>
        public int clinicId { get; set; }

        /// <summary>
        /// عنوان مطب
        /// </summary>
        public string clinicTitle { get; set; }

        /// <summary>
        /// عنوان شیفت
        /// </summary>
        public string title { get; set; }

        /// <summary>
        /// زمان شروع شیفت
        /// </summary>
        public string fromTime { get; set; }

        /// <summary>
        /// زمان پایان شیفت
        /// </summary>
        public string toTime { get; set; }

        /// <summary>
        /// متن چاپ در قبض
        /// </summary>
        public string printNote { get; set; }

        /// <summary>
        /// فعال
        /// </summary>
        public bool active { get;  set; }
    }

    
}
