/*
 * A trip recorded under an admission, with destination country and city ids and start, end and
 * creation dates, each kept as a DateTime and as a string.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrTravelHistory
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        /// <summary>
        /// Country and city are bare ids with no navigation here, and nothing checks that the city
        /// lies in the country.
        /// </summary>
        public Nullable<int> Destination_CountryId { get; set; }
        public Nullable<int> Destination_CityId { get; set; }
        public Nullable<System.DateTime> StartDateEn { get; set; }
        public string StartDateFa { get; set; }
        public Nullable<System.DateTime> EndDateEn { get; set; }
        public string EndDateFa { get; set; }
        public Nullable<System.DateTime> CreateDateEn { get; set; }
        public string CreateDateFa { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
    }
}
