/*
 * Describes one doctor in a clinic search result: user, name, image, city, gender, prefix, phone
 * number, a first speciality, an optional second speciality, a specialtyArea, forwardDay and a
 * description. It matches Sp_Reserve_SearchDoctors_Result except that it has no rating.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_SearchClinicDoctors_Result
    {
        public int doctorId { get; set; }
        public int userId { get; set; }
        public string firstName { get; set; }
        public string lastName { get; set; }
        public string imageUrl { get; set; }
        public int cityId { get; set; }
        public string cityTitle { get; set; }
        /// <summary>
        /// A plain bool, so gender reads false when unset.
        /// </summary>
        public bool gender { get; set; }
        public int prefixId { get; set; }
        public string prefixTitle { get; set; }
        public string phoneNumber { get; set; }
        public int specialityId { get; set; }
        public string specialityTitle { get; set; }
        public int specialityLevelId { get; set; }
        public string specialityLevelTitle { get; set; }
        /// <summary>
        /// The second-speciality ids are nullable and their titles can be null, while the first
        /// speciality ids are plain ints.
        /// </summary>
        public Nullable<int> secondSpecialtyId { get; set; }
        public string secondSpecialityTitle { get; set; }
        public Nullable<int> secondSpecialtyLevelId { get; set; }
        public string secondSpecialtyLevelTitle { get; set; }
        public string specialtyArea { get; set; }
        /// <summary>
        /// A byte, so the range is 0 to 255.
        /// </summary>
        public byte forwardDay { get; set; }
        public string description { get; set; }
    }
}
