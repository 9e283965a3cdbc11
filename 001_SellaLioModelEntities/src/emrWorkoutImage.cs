/*
 * A titled workout image with its address as text, reachable from workouts through the link rows
 * in emrUserWorkoutImages.
 */
namespace SellaLio.Model.Entities
{
    using System.Collections.Generic;
    
    public partial class emrWorkoutImage
    {
        /// <summary>
        /// The set starts empty, so link rows can be added right after construction.
        /// </summary>
        public emrWorkoutImage()
        {
            this.emrUserWorkoutImages = new HashSet<emrUserWorkoutImage>();
        }
    
        public int Id { get; set; }
        public string Title { get; set; }
        public string ImgaeUrl { get; set; }
    
        public virtual ICollection<emrUserWorkoutImage> emrUserWorkoutImages { get; set; }
    }
}
