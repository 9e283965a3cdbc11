/*
 * Holds one post with its category, clinic, optional priority and optional user id, as plain
 * properties.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetRecentPosts_Result
    {
        public int postId { get; set; }
        public string postTitle { get; set; }
        public string postDescription { get; set; }
        public string postImage { get; set; }
        public string postUrl { get; set; }
        public System.DateTime postCreatedDate { get; set; }
        public int postVisitCount { get; set; }
        public int categoryId { get; set; }
        public int ClinicId { get; set; }
        /// <summary>
        /// Priority and UserId are nullable; the class applies no ordering by Priority.
        /// </summary>
        public Nullable<int> Priority { get; set; }
        public Nullable<int> UserId { get; set; }
    }
}
