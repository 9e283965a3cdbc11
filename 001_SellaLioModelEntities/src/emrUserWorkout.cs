/*
 * Describes a workout assigned within an admission. It links to that admission through the
 * required AdmissionId and owns two collections: images, through emrUserWorkoutImage link rows,
 * and plan entries.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Collections.Generic;
    
    public partial class emrUserWorkout
    {
        /// <summary>
        /// Both collections start as empty sets, so callers can add images or plan entries to a new
        /// workout without a null check.
        /// </summary>
        public emrUserWorkout()
        {
            this.emrUserWorkoutImages = new HashSet<emrUserWorkoutImage>();
            this.emrWorkoutPlans = new HashSet<emrWorkoutPlan>();
        }
    
        public int Id { get; set; }
        public string Title { get; set; }
        public int Days { get; set; }
        public string Description { get; set; }
        /// <summary>
        /// Each date is kept twice, as a nullable DateTime and as a string, and either end may be
        /// unset.
        /// </summary>
        public Nullable<System.DateTime> StartDateEn { get; set; }
        public string StartDateFa { get; set; }
        public Nullable<System.DateTime> EndDateEn { get; set; }
        public string EndDateFa { get; set; }
        public System.DateTime CreateDate { get; set; }
        /// <summary>
        /// UserId may be null, while AdmissionId is required.
        /// </summary>
        public Nullable<int> UserId { get; set; }
        public int AdmissionId { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        public virtual ICollection<emrUserWorkoutImage> emrUserWorkoutImages { get; set; }
        public virtual ICollection<emrWorkoutPlan> emrWorkoutPlans { get; set; }
    }
}
