/*
 * Row shape for diet history: a pattern id, title and type, optional calories, a required total
 * day count, nullable start and end dates, and the doctor's name as text.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class SP_EMR_GetDietMealHistory_Result
    {
        public int PattenId { get; set; }
        public string Description { get; set; }
        public Nullable<int> DietCalories { get; set; }
        public int DietTotalDays { get; set; }
        public Nullable<System.DateTime> StartDate { get; set; }
        public Nullable<System.DateTime> EndDate { get; set; }
        public string Doctor { get; set; }
        public string Title { get; set; }
        public string TitleType { get; set; }
    }
}
