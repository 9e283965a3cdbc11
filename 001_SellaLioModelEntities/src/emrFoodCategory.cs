/*
 * A lookup of food category titles. The constructor starts emrFoodTypes empty, so food types can
 * be added to a new instance directly.
 */
namespace SellaLio.Model.Entities
{
    using System.Collections.Generic;
    
    public partial class emrFoodCategory
    {
        public emrFoodCategory()
        {
            this.emrFoodTypes = new HashSet<emrFoodType>();
        }
    
        public int Id { get; set; }
        public string Title { get; set; }
    
        public virtual ICollection<emrFoodType> emrFoodTypes { get; set; }
    }
}
