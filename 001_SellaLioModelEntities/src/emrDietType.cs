/*
 * A lookup of diet type titles. The constructor starts emrDietPattens empty, so patterns can be
 * attached without a null check.
 */
namespace SellaLio.Model.Entities
{
    using System.Collections.Generic;
    
    public partial class emrDietType
    {
        public emrDietType()
        {
            this.emrDietPattens = new HashSet<emrDietPatten>();
        }
    
        public int Id { get; set; }
        public string Title { get; set; }
    
        public virtual ICollection<emrDietPatten> emrDietPattens { get; set; }
    }
}
