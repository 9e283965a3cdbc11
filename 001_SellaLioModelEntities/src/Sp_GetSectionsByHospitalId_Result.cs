/*
 * Holds one section with a title, description, icon, string creation date, and optional hospital
 * id and visit count.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetSectionsByHospitalId_Result
    {
        public int sectionId { get; set; }
        public string sectionTitle { get; set; }
        public string sectionDescription { get; set; }
        public string sectionIcon { get; set; }
        public string sectionCreatedDate { get; set; }
        public Nullable<int> hospitalId { get; set; }
        /// <summary>
        /// sectionVisitCount is nullable, so null differs from 0.
        /// </summary>
        public Nullable<int> sectionVisitCount { get; set; }
    }
}
