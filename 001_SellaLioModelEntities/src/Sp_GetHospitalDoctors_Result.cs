/*
 * Plain data holder for one doctor with a first and an optional second speciality; it has only
 * public get/set auto-properties and no logic.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetHospitalDoctors_Result
    {
        public System.Int32 doctorId { get; set; }
        public string doctorName { get; set; }
        public string doctorLastName { get; set; }
        public string doctorateNumber { get; set; }
        public string doctorDescription { get; set; }
        public int specialityId { get; set; }
        public string specialityTitle { get; set; }
        public int specialityLevelId { get; set; }
        public string specialityLevelTitle { get; set; }
        /// <summary>
        /// Only the second speciality's ids are nullable, so a missing second speciality can be
        /// null, while unset first-speciality ids read 0.
        /// </summary>
        public int? secondSpecialtyId { get; set; }
        public string secondSpecialityTitle { get; set; }
        public int? secondSpecialtyLevelId { get; set; }
        public string secondSpecialtyLevelTitle { get; set; }
        public string specialtyArea { get; set; }
        public string doctorImage { get; set; }
        public string sectionIdList { get; set; }

    }
}
