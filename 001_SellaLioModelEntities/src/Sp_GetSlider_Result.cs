/*
 * Same members as the slider-manage row; IsActive is nullable, so an entry may have no active
 * state.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetSlider_Result
    {
        public int Id { get; set; }
        public Nullable<int> ClinicId { get; set; }
        public string ImageUrl { get; set; }
        public string Name { get; set; }
        public Nullable<bool> IsActive { get; set; }
    }
}
