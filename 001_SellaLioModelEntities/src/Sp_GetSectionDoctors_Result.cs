/*
 * Holds one doctor with a required first speciality and level and an optional second pair, as
 * plain properties with no logic.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetSectionDoctors_Result
    {
        public int doctorId { get; set; }
        public string doctorName { get; set; }
        public string doctorLastName { get; set; }
        public string doctorateNumber { get; set; }
        public string doctorDescription { get; set; }
        public int specialityId { get; set; }
        public string specialityTitle { get; set; }
        public int specialityLevelId { get; set; }
        public string specialityLevelTitle { get; set; }
        /// <summary>
        /// The second speciality ids are nullable, and their titles are strings that may also be
        /// null.
        /// </summary>
        public Nullable<int> secondSpecialtyId { get; set; }
        public string secondSpecialityTitle { get; set; }
        public Nullable<int> secondSpecialtyLevelId { get; set; }
        public string secondSpecialtyLevelTitle { get; set; }
        public string specialtyArea { get; set; }
        public string doctorImage { get; set; }
        /// <summary>
        /// sectionIdList is a single string; nothing here splits it into ids.
        /// </summary>
        public string sectionIdList { get; set; }
    }
}
