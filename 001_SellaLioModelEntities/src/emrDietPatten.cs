/*
 * A titled diet pattern of one diet type, holding its meals and the user diets that use it.
 * ClinicalId and IsStandar are nullable. The constructor starts both collections empty, so meals
 * and assignments can be added to a new pattern directly.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Collections.Generic;
    
    public partial class emrDietPatten
    {
        public emrDietPatten()
        {
            this.emrDietMeals = new HashSet<emrDietMeal>();
            this.emrUserDiets = new HashSet<emrUserDiet>();
        }
    
        public int Id { get; set; }
        public string Title { get; set; }
        public int DietTypeId { get; set; }
        public Nullable<int> ClinicalId { get; set; }
        public Nullable<bool> IsStandar { get; set; }
    
        public virtual ICollection<emrDietMeal> emrDietMeals { get; set; }
        public virtual emrDietType emrDietType { get; set; }
        public virtual ICollection<emrUserDiet> emrUserDiets { get; set; }
    }
}
