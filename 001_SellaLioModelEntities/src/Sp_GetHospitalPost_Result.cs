/*
 * Plain data holder for one post, with public get/set properties and no logic.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetHospitalPost_Result
    {
        public string postDescription { get; set; }
        public string postImage { get; set; }
        public int postId { get; set; }
        public string postTitle { get; set; }
        public string postUrl { get; set; }
        /// <summary>
        /// Non-nullable DateTime, so if never assigned it holds DateTime.MinValue rather than null.
        /// </summary>
        public System.DateTime postCreatedDate { get; set; }
        public int postVisitCount { get; set; }
    }
}
