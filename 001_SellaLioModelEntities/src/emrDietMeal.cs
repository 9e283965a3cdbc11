/*
 * One food line in a diet pattern, for a given day number and meal type. DayNumber is a byte, so
 * it holds 0 to 255. CalorieCount is required while Quantity is optional, and Unit is free text.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class emrDietMeal
    {
        public int Id { get; set; }
        public int PatternId { get; set; }
        public string FoodText { get; set; }
        public Nullable<double> Quantity { get; set; }
        public string Unit { get; set; }
        public double CalorieCount { get; set; }
        public byte DayNumber { get; set; }
        public int MealTypeId { get; set; }
        public string Note1 { get; set; }
    
        public virtual emrDietPatten emrDietPatten { get; set; }
        public virtual emrMealType emrMealType { get; set; }
    }
}
