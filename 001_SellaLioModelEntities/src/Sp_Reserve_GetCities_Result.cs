using System;

namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One city row. provinceId and countryId are both nullable, so a city may have no province or
    /// country.
    /// </summary>
    public class Sp_Reserve_GetCities_Result
    {
        /// <summary>
        /// شماره شهر
        /// </summary>
        public int id { get; set; }

        /// <summary>
        /// عنوان شهر
        /// </summary>
        public string title { get; set; }

        /// <summary>
        /// شماره استان
        /// </summary>
        public Nullable<int> provinceId { get; set; }

        /// <summary>
        /// نام استان
        /// </summary>
        public string provinceName { get; set; }

        /// <summary>
        /// شماره کشور
        /// </summary>
        public Nullable<int> countryId { get; set; }

        /// <summary>
        /// نام کشور
        /// </summary>
        public string countryName { get; set; }
    }
}
