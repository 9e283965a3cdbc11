/*
 * Holds one slider image with its clinic id, clinic title and type title.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetSliderWithClinicType_Result
    {
        /// <summary>
        /// r is an optional double.
        /// </summary>
        public Nullable<double> r { get; set; }
        public int ClinicId { get; set; }
        public string ClinicTitle { get; set; }
        public string TitleType { get; set; }
        public string ImageUrl { get; set; }
    }
}
