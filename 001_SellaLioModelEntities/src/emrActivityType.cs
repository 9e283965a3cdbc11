/*
 * A lookup of activity titles. The constructor starts emrWorkoutPlans as an empty set, so plans
 * can be added to a new instance without a null check.
 */
namespace SellaLio.Model.Entities
{
    using System.Collections.Generic;
    
    public partial class emrActivityType
    {
        public emrActivityType()
        {
            this.emrWorkoutPlans = new HashSet<emrWorkoutPlan>();
        }
    
        public int Id { get; set; }
        public string Title { get; set; }
    
        public virtual ICollection<emrWorkoutPlan> emrWorkoutPlans { get; set; }
    }
}
