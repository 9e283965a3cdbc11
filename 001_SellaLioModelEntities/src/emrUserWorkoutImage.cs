/*
 * Link row that pairs one user workout with one workout image, keeping an id and a navigation
 * property for each side.
 */
namespace SellaLio.Model.Entities
{
    public partial class emrUserWorkoutImage
    {
        public int Id { get; set; }
        public int ImageId { get; set; }
        public int WorkoutId { get; set; }
    
        public virtual emrUserWorkout emrUserWorkout { get; set; }
        public virtual emrWorkoutImage emrWorkoutImage { get; set; }
    }
}
