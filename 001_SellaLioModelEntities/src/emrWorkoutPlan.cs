/*
 * One plan line of a user workout, tied to an activity type, with optional calories, intensity and
 * duration and a free-text description.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class emrWorkoutPlan
    {
        public int Id { get; set; }
        public int UserWorkoutId { get; set; }
        public int ActivityTypeId { get; set; }
        /// <summary>
        /// Calories, intensity and duration are each nullable, so any of them may be missing.
        /// </summary>
        public Nullable<double> Calories { get; set; }
        public Nullable<double> Intensity { get; set; }
        public Nullable<int> Duration { get; set; }
        public string Description { get; set; }
    
        public virtual emrActivityType emrActivityType { get; set; }
        public virtual emrUserWorkout emrUserWorkout { get; set; }
    }
}
