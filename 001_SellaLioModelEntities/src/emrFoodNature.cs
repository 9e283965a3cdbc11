/*
 * A lookup of food nature titles. The constructor starts emrFoodTypes empty, so food types can be
 * added without a null check.
 */
namespace SellaLio.Model.Entities
{
    using System.Collections.Generic;
    
    public partial class emrFoodNature
    {
        public emrFoodNature()
        {
            this.emrFoodTypes = new HashSet<emrFoodType>();
        }
    
        public int Id { get; set; }
        public string Title { get; set; }
    
        public virtual ICollection<emrFoodType> emrFoodTypes { get; set; }
    }
}
