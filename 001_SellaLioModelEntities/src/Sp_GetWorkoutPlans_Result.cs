namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One workout row. Calories, intensity and duration are nullable, because an entry may omit
    /// any of them.
    /// </summary>
    public class Sp_GetWorkoutPlans_Result
    {
        /// <summary>
        /// شماره تمرین
        /// </summary>
        public int id { get; set; }

        /// <summary>
        /// شماره نوع تمرین
        /// </summary>
        public int activityTypeId { get; set; }

        /// <summary>
        /// نوع تمرین
        /// </summary>
        public string activityType { get; set; }

        /// <summary>
        /// کالری مصرف شده
        /// </summary>
        public double? calories { get; set; }

        /// <summary>
        /// شدت تمرین
        /// </summary>
        public double? intensity { get; set; }

        /// <summary>
        /// زمان تمرین
        /// </summary>
        public int? duration { get; set; }

        /// <summary>
        /// توضیحات تمرین
        /// </summary>
        public string description { get; set; }
    }
}
