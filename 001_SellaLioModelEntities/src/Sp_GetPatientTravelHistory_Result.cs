/*
 * Plain data holder for one travel history entry tied to an admission, with optional destination
 * country and city ids, their names, and start and end dates as En and Fa strings.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientTravelHistory_Result
    {
        public int id { get; set; }
        public int admissionId { get; set; }
        public Nullable<int> destinationCountryId { get; set; }
        public string country { get; set; }
        public Nullable<int> destinationCityId { get; set; }
        public string city { get; set; }
        public string startDateEn { get; set; }
        public string startDateFa { get; set; }
        public string endDateEn { get; set; }
        public string endDateFa { get; set; }
    }
}
