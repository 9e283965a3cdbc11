/*
 * Carries one post row joined with category fields, with no logic of its own.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Data.Entity.Core.Objects;

    public class Sp_SearchPosts_Result
    {
        /// <summary>
        /// Priority and UserId are nullable, so rows can exist with neither set.
        /// </summary>
        public Nullable<int> Priority { get; set; }
        public Nullable<int> UserId { get; set; }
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
        /// categoryId and categoryId1 are separate properties filled independently. Nothing in this
        /// class forces them to match.
        /// </summary>
        public int categoryId1 { get; set; }
        public string categoryTitle { get; set; }
    }
}
