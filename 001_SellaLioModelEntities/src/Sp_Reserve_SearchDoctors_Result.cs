/*
 * Describes one doctor in search results, with the same members as the clinic-doctor search result
 * plus a rating. The second speciality ids are nullable, and forwardDay is a byte limited to 0 to
 * 255.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_SearchDoctors_Result
    {
        public int doctorId { get; set; }
        public int userId { get; set; }
        public string firstName { get; set; }
        public string lastName { get; set; }
        public string imageUrl { get; set; }
        public int cityId { get; set; }
        public string cityTitle { get; set; }
        public bool gender { get; set; }
        public int prefixId { get; set; }
        public string prefixTitle { get; set; }
        public string phoneNumber { get; set; }
        public int specialityId { get; set; }
        public string specialityTitle { get; set; }
        public int specialityLevelId { get; set; }
        public string specialityLevelTitle { get; set; }
        public Nullable<int> secondSpecialtyId { get; set; }
        public string secondSpecialityTitle { get; set; }
        public Nullable<int> secondSpecialtyLevelId { get; set; }
        public string secondSpecialtyLevelTitle { get; set; }
        public string specialtyArea { get; set; }
        public byte forwardDay { get; set; }
        /// <summary>
        /// A nullable decimal here, while the comment result stores rating as a short; converting a
        /// value like 4.5 to short needs an explicit cast, which truncates it to 4.
        /// </summary>
        public Nullable<decimal> rating { get; set; }
        public string description { get; set; }
    }
}
