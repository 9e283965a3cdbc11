/*
 * A titled meal type with a set of emrDietMeal entries, started empty in the constructor so
 * callers can add to it directly.
 */
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public class emrMealType
    {
        public emrMealType()
        {
            this.emrDietMeals = new HashSet<emrDietMeal>();
        }
    
        public int Id { get; set; }
        public string Title { get; set; }
    
        public virtual ICollection<emrDietMeal> emrDietMeals { get; set; }
    }
}
