/*
 * Same post shape as Sp_GetHospitalPost_Result, with public get/set properties and no logic.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetIntroductionAndHistoryByHospitalId_Result
    {
        public string postDescription { get; set; }
        public string postImage { get; set; }
        public int postId { get; set; }
        public string postTitle { get; set; }
        public string postUrl { get; set; }
        /// <summary>
        /// If never assigned, this DateTime reads DateTime.MinValue, not null.
        /// </summary>
        public System.DateTime postCreatedDate { get; set; }
        public int postVisitCount { get; set; }
    }
}
