namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One score-action row for a clinic, giving the points amount an action earns there.
    /// </summary>
    public class Sp_Reserve_GetClinicScoreActions_Result
    {
        /// <summary>
        /// شماره امتیاز
        /// </summary>
        public int id { get; set; }

        /// <summary>
        /// شماره عمل
        /// </summary>
        public int actionId { get; set; }

        /// <summary>
        /// شماره مرکز درمانی
        /// </summary>
        public int clinicId { get; set; }

        /// <summary>
        /// مقدار امتیاز
        /// </summary>
        public int amount { get; set; }

        /// <summary>
        /// عنوان عمل
        /// </summary>
        public string actionTitle { get; set; }

        /// <summary>
        /// شرح عمل
        /// </summary>
        public string description { get; set; }
    }
}
