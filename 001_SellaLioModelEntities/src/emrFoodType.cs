/*
 * A food entry that must reference one category, one nature and one moisture lookup, since all
 * three ids are non-nullable ints that read 0 until set. ColoriesPerGeram is optional.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class emrFoodType
    {
        public int Id { get; set; }
        public string Title { get; set; }
        public int CategoryId { get; set; }
        public int NatureId { get; set; }
        public int MoistureId { get; set; }
        public Nullable<double> ColoriesPerGeram { get; set; }
        public string Note { get; set; }
    
        public virtual emrFoodCategory emrFoodCategory { get; set; }
        public virtual emrFoodMoisture emrFoodMoisture { get; set; }
        public virtual emrFoodNature emrFoodNature { get; set; }
    }
}
