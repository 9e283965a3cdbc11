using System;

namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One clinic row filtered by city. Here countryId is nullable, unlike in the all-clinics
    /// result.
    /// </summary>
    public class Sp_Reserve_GetCityClinics_Result
    {
        /// <summary>
        /// شماره مرکز درمانی
        /// </summary>
        public int id { get; set; }

        /// <summary>
        /// نام مرکز درمانی
        /// </summary>
        public string title { get; set; }

        /// <summary>
        /// آدرس مرکز درمانی
        /// </summary>
        public string address { get; set; }

        /// <summary>
        /// آدرس تصویر
        /// </summary>
        public string imageUrl { get; set; }    

        /// <summary>
        /// شماره شهر
        /// </summary>
        public int cityId { get; set; }

        /// <summary>
        /// نام شهر
        /// </summary>
        public string cityName { get; set; }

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
