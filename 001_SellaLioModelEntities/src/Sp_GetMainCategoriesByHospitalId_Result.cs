/*
 * Plain data holder for one category, with nullable hospital, type and clinic ids.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetMainCategoriesByHospitalId_Result
    {
        public int categoryId { get; set; }
        public string categoryTitle { get; set; }
        public string categoryDescription { get; set; }
        public string categoryIcon { get; set; }
        public Nullable<int> hospitalId { get; set; }
        /// <summary>
        /// Nullable int; the class attaches no meaning to its values.
        /// </summary>
        public Nullable<int> categoryType { get; set; }
        public Nullable<int> ClinicId { get; set; }
    }
}
