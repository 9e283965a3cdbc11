/*
 * Holds one slider entry: id, optional clinic id, image URL, name and an optional active flag.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetSliderMange_Result
    {
        public int Id { get; set; }
        public Nullable<int> ClinicId { get; set; }
        public string ImageUrl { get; set; }
        public string Name { get; set; }
        public Nullable<bool> IsActive { get; set; }
    }
}
